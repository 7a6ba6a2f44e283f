/*
 * Defines the object tree that Newtonsoft.Json writes as an ITR4 return: an outer object with a
 * single "ITR" key, holding an "ITR4" object whose properties are the form's sections, schedules
 * and verification. A caller builds and fills the whole tree, and the serializer turns it into
 * JSON. No property computes a value from another, so every total and derived figure must be set
 * by the caller. The only logic is in the ShouldSerialize methods and the NullValueHandling.Ignore
 * attributes, which decide which keys appear in the output. Most of these omit null, empty or zero
 * values, and several FilingstatusJson methods depend on SeventhProvisio139 being exactly "N".
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root object: an instance of this class produces a JSON document whose only key is "ITR".
    /// </summary>
    public class ITR4_24MainJson  
    {
        /// <summary>
        /// Has no Ignore attribute, so a root left with ITR null is written with an "ITR" key whose
        /// value is null, not as an empty document.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the ITR4 property and also contains every section and schedule type as a nested
        /// class, so the types below can refer to one another by short name.
        /// </summary>
        public class ITRJson
        {

            /// <summary>
            /// Becomes the "ITR4" key, so the output nests as ITR then ITR4 then the section keys.
            /// </summary>
            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// Body of the return. Properties without the Ignore attribute are written as null when
            /// unset, which keeps their key in the output. Properties with the attribute drop the
            /// key entirely when they are null.
            /// </summary>
            public class ITR4Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR4, PersonalInfo and FilingStatus have no Ignore attribute,
                /// so their keys are always present, even when the values are null.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }



                /// <summary>
                /// Ignore on a reference-typed section removes the whole "IncomeDeductions" key
                /// when the section is null; an instance with all-zero fields is still written in
                /// full.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Each Ignore-marked schedule is present in the output only when the caller
                /// assigns an instance.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC  { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80dJson  Schedule80D { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                /// <summary>
                /// Verification, ScheduleBP, TaxComputation, TaxPaid and Refund have no Ignore
                /// attribute, so a null value is written as JSON null rather than left out.
                /// </summary>
                public VerificationJson Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                public SchedulebpJson ScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
            }


            /// <summary>
            /// Metadata about the software and JSON that produced the return; every string here is
            /// written, including any left null.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs at construction, so "Delhi" is written unless the caller
                /// assigns another value. Deserializing JSON that lacks this key also keeps that
                /// default.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Identifies the form and its year. FormVer and SchemaVer start with defaults, while
            /// FormName, AssessmentYear and Description start as null.
            /// </summary>
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Both version strings default to "Ver1.0" at construction, so a caller that never
                /// sets them still emits them.
                /// </summary>
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";

            }



            /// <summary>
            /// Taxpayer identity and contact block. PAN, DOB, EmployerCategory and Status are
            /// written unconditionally, and the two Aadhaar fields are dropped when blank.
            /// </summary>
            public class PersonalInfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                public AddressJSON Address { get; set; }
                /// <summary>
                /// PAN has no ShouldSerialize method, so a null PAN still appears as a null key.
                /// </summary>
                public string PAN { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string Status { get; set; }


                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Newtonsoft.Json finds this method by the name ShouldSerialize plus the property
                /// name and calls it before writing AadhaarCardNo. It returns false for null or "",
                /// so the key is omitted.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (String.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else return true;
                }

                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// Checked independently of AadhaarCardNo. If both are set, both keys are written;
                /// if neither is set, neither appears.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (String.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else return true;
                }

                /// <summary>
                /// Name parts with no conditions, so an unset MiddleName is written as null.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }

                }



                /// <summary>
                /// Postal address plus phone, mobile and email. Most optional parts are dropped
                /// when null, empty or zero, and four text parts must also pass Shared.IsValidText.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// The check has two stages. Null or "" is omitted first, and then
                    /// Shared.IsValidText decides. A non-empty value that fails that check is
                    /// dropped from the output rather than changed, and the caller is not told.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (String.IsNullOrEmpty(ResidenceNo)) return false;
                        else if (Shared.IsValidText(ResidenceNo)) return true;
                        else return false;
                    }



                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Same two-stage rule as ResidenceNo: the value is written only if it is
                    /// non-empty and Shared.IsValidText accepts it.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (String.IsNullOrEmpty(ResidenceName)) return false;
                        else if (Shared.IsValidText(ResidenceName)) return true;
                        else return false;
                    }



                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// Same two-stage rule. A rejected RoadOrStreet disappears from the JSON, but
                    /// the property keeps its value on the object.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (String.IsNullOrEmpty(RoadOrStreet)) return false;
                        else if (Shared.IsValidText(RoadOrStreet)) return true;
                        else return false;
                    }


                    public string LocalityOrArea { get; set; }
                    /// <summary>
                    /// Same two-stage rule as the other address text fields.
                    /// </summary>
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (String.IsNullOrEmpty(LocalityOrArea)) return false;
                        else if (Shared.IsValidText(LocalityOrArea)) return true;
                        else return false;
                    }

                    /// <summary>
                    /// CityOrTownOrDistrict and StateCode have no conditions, so they are always
                    /// written, including as null.
                    /// </summary>
                    public String  CityOrTownOrDistrict { get; set; }
                    public String  StateCode { get; set; }
                    public String CountryCode { get; set; }
                    /// <summary>
                    /// Omitted when null or empty and written otherwise, with no further
                    /// validation.
                    /// </summary>
                    public bool ShouldSerializeCountryCode()
                    {
                        if (String.IsNullOrEmpty(CountryCode)) return false;
                        else return true;
                    }
                    
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A PinCode left at the long default of 0 is omitted, for example an address
                    /// with only ZipCode set. Any nonzero value is written, including 110001 or a
                    /// negative number.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false;
                        else return true;
                    }
                    
                    public String ZipCode { get; set; }
                    /// <summary>
                    /// Omitted when null or empty. It is independent of PinCode, so both, either or
                    /// neither can appear.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }



                    /// <summary>
                    /// Ignore drops the "Phone" key only when no PhoneJson is assigned.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    public class PhoneJson
                    {
                        /// <summary>
                        /// A plain long, so an unset STDcode is written as 0.
                        /// </summary>
                        public long STDcode { get; set; }

                        public string PhoneNo { get; set; }
                        /// <summary>
                        /// Compares only with "". A null PhoneNo passes this test and is written,
                        /// which, with no Ignore attribute on it, gives a null value.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "") return false;
                            else return true;
                        }

                    }



                    /// <summary>
                    /// CountryCodeMobile and MobileNo have no conditions, so unset values appear as
                    /// 0.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public long  CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// The secondary mobile country code is left out while it is 0. It is checked
                    /// separately from MobileNoSec, so one can be written without the other.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec()
                    {
                        if (CountryCodeMobileNoSec == 0) return false;
                        else return true;
                    }

                    public long MobileNoSec { get; set; }
                    /// <summary>
                    /// Omitted while 0 and written for any other value.
                    /// </summary>
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Written unconditionally, null included.
                    /// </summary>
                    public string EmailAddress { get; set; }
                    /// <summary>
                    /// The Ignore attribute belongs to EmailAddressSec. Both it and the
                    /// ShouldSerialize method below drop null, and only the method also drops "".
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public string EmailAddressSec { get; set; }
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (String.IsNullOrEmpty(EmailAddressSec)) return false;
                        else return true;
                    }

                }


            }

            /// <summary>
            /// Filing details. The fields tied to SeventhProvisio139 share one gate: when
            /// SeventhProvisio139 is exactly "N", the flags and amounts that depend on it are all
            /// omitted. Null, "", "Y" or any other text leaves them subject to their own checks.
            /// </summary>
            public class FilingstatusJson
            {

                /// <summary>
                /// Representative details, omitted entirely when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// A plain long with no condition, so an unset value is written as 0.
                /// </summary>
                public long ReturnFileSec { get; set; }

                public string OptOutNewTaxRegime { get; set; }
                /// <summary>
                /// Omitted when null or empty; any other text is written as given.
                /// </summary>
                public bool ShouldSerializeOptOutNewTaxRegime()
                {
                    if(String.IsNullOrEmpty(OptOutNewTaxRegime)) return false;
                    else return true;
                }

                /// <summary>
                /// Guarded twice: the attribute drops null, and the method also drops "".
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string Form10IEADate { get; set; }
                public bool ShouldSerializeForm10IEADate()
                {
                    if (String.IsNullOrEmpty(Form10IEADate)) return false;
                    else return true;
                }
                public long Form10IEAAckNo { get; set; }
                /// <summary>
                /// Omitted while 0, so a missing acknowledgement number never shows as 0.
                /// </summary>
                public bool ShouldSerializeForm10IEAAckNo()
                {
                    if (Form10IEAAckNo == 0) return false;
                    else return true;
                }
                /// <summary>
                /// Gate field for the group below, written unconditionally. Only the exact,
                /// case-sensitive string "N" hides the dependent keys; for example, "n" or null
                /// leaves them in.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// Reads SeventhProvisio139, not this flag's own value. With SeventhProvisio139 "Y"
                /// and this flag unset, the key is written with a null value.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if(SeventhProvisio139== "N") return false;
                    else return true;
                }

                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Three steps decide. If SeventhProvisio139 is "N", the amount is omitted.
                /// Otherwise it is written when it is positive, or when DepAmtAggAmtExcd1CrPrYrFlg
                /// is "Y" even at 0. For example, "Y", amount 0 and flag "Y" writes 0, while "Y",
                /// amount 0 and flag "N" omits it.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (AmtSeventhProvisio139i > 0) return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;
                    else return false;
                }


               
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Same gate as the other flags: omitted only when SeventhProvisio139 is "N",
                /// otherwise written even if null.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Unlike clause i, the amount itself is not tested. With SeventhProvisio139 "Y",
                /// an amount of 250000 and the flag "N", the key is omitted; with the flag "Y" and
                /// an amount of 0, it is written as 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                    else return false;
                }
                

                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Hidden only by SeventhProvisio139 being "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Follows clause ii: the value is written only when the gate is not "N" and
                /// IncrExpAggAmt1LkElctrctyPrYrFlg is exactly "Y".
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                    else return false;
                }
                /// <summary>
                /// Gated only by SeventhProvisio139 and written as null when unset.
                /// </summary>
                public string clauseiv7provisio139i { get; set; }
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                /// <summary>
                /// This list is not tied to SeventhProvisio139. A non-null list is written even
                /// when the gate is "N", and only a null list is dropped.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// One row of the list: a nature string and an amount, with no conditions on
                /// either.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }



                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec each drop out when
                /// null or empty. None depends on ReturnFileSec or on the others.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (String.IsNullOrEmpty(ReceiptNo)) return false;
                    else return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (String.IsNullOrEmpty(NoticeNo)) return false;
                    else return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (String.IsNullOrEmpty(OrigRetFiledDate)) return false;
                    else return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (String.IsNullOrEmpty(NoticeDateUnderSec)) return false;
                    else return true;
                }
                /// <summary>
                /// Same null-or-empty rule as the fields above.
                /// </summary>
                public string ItrFilingDueDate { get; set; }

                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (String.IsNullOrEmpty(ItrFilingDueDate)) return false;
                    else return true;
                }


                /// <summary>
                /// Dropped only when null. An empty string is still written.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }

            }


            /// <summary>
            /// Representative details. Only RepAadhaar is optional; name, capacity, address and PAN
            /// are written even when null.
            /// </summary>
            public class AssesseeRepJson
            {

                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
                /// <summary>
                /// Omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeRepAadhaar()
                {
                    if (String.IsNullOrEmpty(RepAadhaar)) return false;
                    else return true;
                }
            }



            /// <summary>
            /// Income and deduction figures, mostly plain longs that appear as 0 when unset. No
            /// property computes another, so totals such as NetSalary, GrossTotIncome and
            /// TotalIncome must be set consistently by the caller.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }



                /// <summary>
                /// The summary amount and the country-wise list are independent fields; nothing
                /// checks that the list rows add up to IncomeNotified89A.
                /// </summary>
                public long IncomeNotified89A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }

                public long IncomeNotifiedOther89A { get; set; }





                /// <summary>
                /// Omitted when null. When it is present, its inner list and total are always
                /// written.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
                public class Allwncexemptus10Json
                {

                    /// <summary>
                    /// No Ignore attribute, so a present section with a null list writes the list
                    /// key with a null value.
                    /// </summary>
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Writes the free-text nature only when SalNatureDesc is exactly "OTH",
                        /// which is case-sensitive; a null SalNatureDesc hides it. If "OTH" is set
                        /// and this field is unset, a null value is written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH") return false;
                            else  return true;
                        }
                        public long SalOthAmount { set; get; }

                    }



                    /// <summary>
                    /// A stored figure that is not derived from the detail rows.
                    /// </summary>
                    public long TotalAllwncExemptUs10 { get; set; }
                }



                /// <summary>
                /// Increliefus89A, NetSalary and the DeductionUs16 parts are independent longs, and
                /// nothing here subtracts one from another.
                /// </summary>
                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }

                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written if TypeOfHP has text, or if GrossRentReceived or InterestPayable is
                /// nonzero. For example, a null TypeOfHP with InterestPayable 15000 is still
                /// written, as null. The other house-property amounts do not affect this decision.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!String.IsNullOrEmpty(TypeOfHP)) return true;
                    else if (GrossRentReceived != 0 ||
                    InterestPayable!=0) return true;

                    else return false;
                }

                public long GrossRentReceived { get; set; }

                public long TaxPaidlocalAuth { get; set; }


                public long AnnualValue { get; set; }
                public long AnnualValue30Percent { get; set; }

                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }

                public long IncomeOthSrc { get; set; }



                /// <summary>
                /// Omitted when null, and otherwise written with its rows.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {

                    /// <summary>
                    /// Each row describes one other-source income item. With no Ignore attribute, a
                    /// null list is written as null inside a present OthersInc.
                    /// </summary>
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                    public class OthersIncDtlsOthSrctype
                    {
                        

                        public string OthSrcNatureDesc { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }


                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Same rule as SalOthNatOfInc: it is written only when OthSrcNatureDesc is
                        /// exactly "OTH".
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH") return false;
                            else return true;
                        }

                        public long OthSrcOthAmount { set; get; }





                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five long buckets. Nothing checks that they add up to
                            /// OthSrcOthAmount, and each unset bucket is written as 0.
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



                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        public class NOT89AIncJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// This DaterangeJSon is distinct from the one under DividendIncJson,
                            /// and its buckets are int rather than long, so each can hold at most
                            /// 2,147,483,647.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public  int Upto15Of6{ get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public  int Up16Of12To15Of3 { get; set; }
                                public  int Up16Of3To31Of3 { get; set; }

                            }
                        }
                    }


                }











                public long DeductionUs57iia { get; set; }
                /// <summary>
                /// Declared as int, while the neighbouring amounts are long.
                /// </summary>
                public int Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }

                /// <summary>
                /// A second deduction block with the same section fields as DeductUndChapVIA, plus
                /// Section80DDBUsrType. The two are filled separately and nothing here copies
                /// between them.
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

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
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
                    /// <summary>
                    /// A stored total that is not summed from the section fields above.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }


                }


                /// <summary>
                /// Mirrors UsrDeductUndChapVIA without Section80DDBUsrType. It has no Ignore
                /// attribute, so a null block is written as null.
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
                    public long Section80GGC { get; set; }

                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Set by the caller; nothing here derives it from GrossTotIncome and the
                /// deductions.
                /// </summary>
                public long TotalIncome { get; set; }
            }




            /// <summary>
            /// Tax computation figures, each a plain long written even at 0. No field is computed
            /// from the others.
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

                /// <summary>
                /// Interest and fee block with no Ignore attribute, so leaving it null writes
                /// "IntrstPay": null.
                /// </summary>
                public IntrstpayJson IntrstPay { get; set; }

                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }

                    public long IntrstPayUs234B { get; set; }


                    public long IntrstPayUs234C { get; set; }

                    public long LateFilingFee234F { get; set; }
                }

                public long TotTaxPlusIntrstPay { get; set; }


            }


            /// <summary>
            /// Taxes already paid, with the balance payable stored beside them. TotalTaxesPaid and
            /// BalTaxPayable are not computed from the parts.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
                public long BalTaxPayable { get; set; }
            }


            /// <summary>
            /// Refund amount and bank accounts; both properties are written even when the values
            /// are 0 or null.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls  { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// No Ignore attribute, so a null list is written as null.
                    /// </summary>
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }


                        public string AccountType { get; set; }
                        /// <summary>
                        /// Each account's type is left out when null or empty, while IFSC code,
                        /// bank name and account number are always written.
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            if (String.IsNullOrEmpty(AccountType)) return false;
                            else return true;

                        }
                    }
                }
            }


            /// <summary>
            /// Donation schedule with four categories. Each category is optional and lists its
            /// donees with the shared DoneewithpanJson row.
            /// </summary>
            public class Schedule80gJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    /// <summary>
                    /// A category that is present always writes DoneeWithPan, including as null.
                    /// The totals beside it are stored values, not sums of the rows.
                    /// </summary>
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }



                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                /// One donee row used in all four categories. AddressDetail refers to the sibling
                /// AddressdetailJson class under ITRJson.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// No Ignore attribute here, so a row without an address writes a null value.
                    /// </summary>
                    public AddressdetailJson AddressDetail { get; set; }


                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }

                /// <summary>
                /// Schedule-wide totals set by the caller and not summed from the four categories.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

            }

            /// <summary>
            /// Political donation schedule. The detail list is dropped when null, while the four
            /// totals are always written.
            /// </summary>
            public class Schedule80GGCJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public class Schedule80GGCDetailsJson
                {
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
            /// Disability deduction for a dependent. NatureOfDisability is dropped when null, and
            /// the dependent, form and UDID fields each drop out when null or empty.
            /// </summary>
            public class Schedule80DDJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                /// <summary>
                /// DependentType, DependentPan and DependentAadhaar are checked one by one, so any
                /// mix of them can appear.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    if (String.IsNullOrEmpty(DependentType)) return false;
                    else  return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (String.IsNullOrEmpty(DependentPan)) return false;
                    else return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (String.IsNullOrEmpty(DependentAadhaar)) return false;
                    else return true;
                }
                public string Form10IAFilingDate { get; set; }

                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (String.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (String.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (String.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// Same optional-field rules as Schedule80DDJson, without the dependent fields.
            /// </summary>
            public class Schedule80UJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (String.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (String.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (String.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// Address form used by donee rows. It has no conditions, so PinCode appears as 0 when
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
            /// Health-related deduction details. The inner block has no Ignore attribute, so it is
            /// written as null when unset.
            /// </summary>
            public class Schedule80dJson

            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJson
                {
                    /// <summary>
                    /// Both flags are plain strings with no condition, and they control no other
                    /// field here.
                    /// </summary>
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
                    /// Stored, not derived from the premium and check-up amounts above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }



            /// <summary>
            /// Exempt income details; the OthersInc key is dropped when null.
            /// </summary>
            public class TaxexmpintincdtlsJson

            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }


                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike the "OTH" checks elsewhere, this one looks only at its own value,
                        /// dropping null or "" whatever NatureDesc holds.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc)) return false;
                           
                            else return true;
                        }
                        public long OthAmount { get; set; }


                    }



                    public long OthersTotalTaxExe { get; set; }
                }




            }
            /// <summary>
            /// Declaration, capacity and place are all written unconditionally, null included.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                 public string Capacity { get; set; }

                public string Place { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public  string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }




            /// <summary>
            /// Preparer details, used only when the TaxReturnPreparer section is assigned, since
            /// that section is dropped when null.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Presumptive business income. The three nature-of-business lists and the goods list
            /// are dropped when null, while the summary objects and the GSTIN total are always
            /// written.
            /// </summary>
            public class SchedulebpJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }

                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }
                /// <summary>
                /// PersumptiveInc44AD, PersumptiveInc44ADA and PersumptiveInc44AE have no Ignore
                /// attribute, so an unset one appears as null.
                /// </summary>
                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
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

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }


                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeADA { get; set; }
                    public string Description { get; set; }
                }

                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                public class PersumptiveInc44ADAJson
                {
                    public long GrsReceipt { get; set; }
                    public long GrsTrnOverBank44ADA { get; set; }
                    public long GrsTotalTrnOverInCash44ADA { get; set; }
                    public long GrsTrnOverAnyOthMode44ADA { get; set; }
                    public long TotPersumptiveInc44ADA { get; set; }
                }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                public class Natofbus44aeJson
                {

                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }

                /// <summary>
                /// One goods-carriage row. TonnageCapacity, HoldingPeriod and PresumptiveIncome are
                /// independent longs; none is computed here.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }

                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                public class Persumptiveinc44aeJson
                {
                    public long TotPersumInc44AE { get; set; }
                    public long SalInterestByFirm { get; set; }
                    public long TotalPersumptiveInc { get; set; }
                    public long IncChargeableUnderBus { get; set; }
                }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
                public long TotalTurnoverGrsRcptGSTIN { get; set; }

                /// <summary>
                /// Balance-sheet figures written even at 0. The two totals are stored values, not
                /// computed from the items.
                /// </summary>
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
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
                    public long Inventories { get; set; }
                    public long SundryDebtors { get; set; }
                    public long BalWithBanks { get; set; }
                    public long CashInHand { get; set; }
                    public long LoansAndAdvances { get; set; }
                    public long OtherAssets { get; set; }
                    public long TotalAssets { get; set; }

                }


            }

            /// <summary>
            /// Tax payment records. The list has no Ignore attribute, so a null list is written as
            /// null.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public class TaxpaymentsJSon
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Omitted when null or empty; the other payment fields are always written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (String.IsNullOrEmpty(PaymentType)) return false;
                        else return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long TotalTaxPayments { get; set; }
            }



            /// <summary>
            /// Collection details. Each row names its collector through the shared
            /// EmployerOrDeductorOrCollectDetlJson class.
            /// </summary>
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long Amtfrom26AS { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
                public long TotalSchTCS { get; set; }
            }


            /// <summary>
            /// Salary deduction rows, each naming the employer through the shared detail class. The
            /// total is stored, not summed.
            /// </summary>
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
                public long TotalTDSonSalaries { get; set; }
            }

            /// <summary>
            /// Non-salary deduction rows, identified by TANOfDeductor rather than the shared detail
            /// class.
            /// </summary>
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public string DeductedYr { get; set; }
                    /// <summary>
                    /// Omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (String.IsNullOrEmpty(DeductedYr)) return false;
                        else return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Omitted while 0; any nonzero brought-forward amount is written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0) return false;
                        else return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDSonOthThanSals { get; set; }
            }




            /// <summary>
            /// Same row shape as TdsonoththansalsJson, but each row names the tenant by PAN and an
            /// optional Aadhaar instead of a TAN.
            /// </summary>
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// Omitted when null or empty, while PANofTenant is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (String.IsNullOrEmpty(AadhaarofTenant)) return false;
                        else return true;
                    }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (String.IsNullOrEmpty(DeductedYr)) return false;
                        else return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0) return false;
                        else return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDS3Details { get; set; }
            }



            /// <summary>
            /// Shared by ScheduletcsJson and TdsonsalariesJson rows; both fields are written
            /// unconditionally.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

        }
    }
}
