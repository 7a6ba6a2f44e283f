/*
 * Models a tax-return document as nested classes that Newtonsoft.Json (Json.NET) turns into JSON:
 * the outer object holds "ITR", which holds "ITR1", whose properties are the sections in the order
 * they are declared. Callers build the tree, fill in codes, text and amounts, and serialize the
 * root object. No member here computes, checks or reconciles any figure, so every total holds
 * whatever the caller set. Two Json.NET mechanisms decide whether a member is written:
 * NullValueHandling.Ignore drops a property whose value is null, and a public bool method named
 * ShouldSerialize plus the property name is called at write time to keep or drop that property.
 * Several small types are reused across sections: addresses, deductor details, challan rows,
 * insurance rows and donee rows.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the object graph that callers serialize. Its only member is written under the key
    /// "ITR", because Json.NET uses the C# property name when no JsonProperty attribute gives
    /// another one.
    /// </summary>
    public class ITR1U_25MainJson
    {
        /// <summary>
        /// Has no NullValueHandling attribute, so under default serializer settings a null here is
        /// written as "ITR": null rather than left out.
        /// </summary>
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the form body and also encloses every section class, so outside code names them
        /// through both levels, for example ITR1U_25MainJson.ITRJson.TaxpaidJSon.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// Written under the key "ITR1". Like its parent, it is written as null when unset
            /// under default settings.
            /// </summary>
            public ITR1Json ITR1 { get; set; }

            /// <summary>
            /// Gathers all sections of the form. Json.NET normally writes members in declaration
            /// order when no Order is given, so moving a property here also moves its key in the
            /// produced JSON.
            /// </summary>
            public class ITR1Json
            {
                /// <summary>
                /// This property and the eight after it have no attribute. Under default serializer
                /// settings each one that is left null still appears in the output as a key with a
                /// null value, unlike the schedules further down.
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
                /// The attribute sets the JSON key to "PartB-ATI". A hyphen cannot appear in a C#
                /// identifier, so the key comes only from this attribute, and renaming the C#
                /// property does not change the output.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// This attribute and the identical ones below make an unset schedule vanish from
                /// the output instead of appearing as "Schedule80G": null. A schedule object that
                /// exists but holds only zeros is still written in full, so leaving it null is the
                /// only way to omit it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJSon Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJSon Schedule80E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJSon Schedule80EEA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJSon Schedule80EEB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJSon Schedule80C { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleUs24BJSon ScheduleUs24B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEA10_13AJSon ScheduleEA10_13A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG112AJSon LTCG112A { get; set; }
                /// <summary>
                /// Unlike its neighbours, Verification carries no Ignore attribute, so a null value
                /// is written as a null key under default settings.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                /// <summary>
                /// Optional: left out entirely when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }

            /// <summary>
            /// Describes how the JSON was produced. All members are plain strings; nothing here
            /// formats JSONCreationDate or computes Digest, so both carry exactly the text the
            /// caller assigns.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer gives every new instance this city text. When Json.NET reads a
                /// document that lacks the key, the initializer value stays in place. A caller who
                /// sets null gets a null key written, because no attribute drops it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Identifies the form and year as plain text. The two version members start from their
            /// initializers and are written with that text unless a caller overwrites them.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// The initializer value is what gets written when the caller never assigns this
                /// member; FormVer on the next line behaves the same way.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// Personal details of the filer. The name parts and the address are nested objects
            /// written as JSON objects. Their members follow the same keep-or-drop rules as the
            /// rest of the document.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET finds this method by its name and calls it before writing
                /// AadhaarCardNo. A null or "" value makes it return false, so the key is left out.
                /// A value of only spaces is still written, because string.IsNullOrEmpty does not
                /// treat whitespace as empty.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// FirstName and MiddleName are dropped when null or empty. SurNameOrOrgName has no
                /// such method, so it is always written, as null if unset under default settings.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;
                    }
                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;
                    }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Four text parts are gated by Shared.IsValidText, whose rule lives outside this
                /// class. The remaining members are written unconditionally, with the value-type
                /// ones falling back to 0 when unset.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// Keeps ResidenceNo only when Shared.IsValidText returns true for it. That
                    /// helper's test, not string.IsNullOrEmpty, decides whether the key appears.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// ResidenceName is guarded twice. The attribute drops a null value, and the
                    /// method below must also return true, so the key is written only when both
                    /// allow it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (Shared.IsValidText(ResidenceName))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same double guard as ResidenceName: written only when the value is non-null
                    /// and Shared.IsValidText accepts it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    public string LocalityOrArea { get; set; }
                    /// <summary>
                    /// LocalityOrArea has only the method guard. The value goes to
                    /// Shared.IsValidText, and if that returns false the key is left out.
                    /// </summary>
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// City, StateCode and CountryCode have neither an attribute nor a method, so
                    /// each is always written, including as null.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Being an int, PinCode can never be null or dropped. An unset PinCode is
                    /// written as 0.
                    /// </summary>
                    public int PinCode { get; set; }
                    /// <summary>
                    /// Dropped only when null. An empty string "" is still written, because the
                    /// Ignore setting looks only for null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Both phone members are value types and always written. MobileNo is a long
                    /// because ten-digit values such as 9,999,999,999 exceed int's limit of
                    /// 2,147,483,647.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                }
            }

            /// <summary>
            /// Filing details. Five members below depend on SeventhProvisio139: when it is exactly
            /// "N", every one of them is left out. The comparison uses ==, which is case-sensitive,
            /// so "n" or "No" does not count as "N".
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// An int, so it is always written, with 0 when unset.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                /// <summary>
                /// OptOutNewTaxRegime is left out when null or empty, otherwise written as given.
                /// </summary>
                public bool ShouldSerializeOptOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Always written. Its value drives the ShouldSerialize methods of the two flags,
                /// the two amounts and clauseiv7provisio139i below.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// The flag is written whenever SeventhProvisio139 is anything other than "N",
                /// including null, "Y" or lowercase "n". It is written even when the flag itself is
                /// null.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Written only when SeventhProvisio139 is not "N" and the matching flag is exactly
                /// "Y". For example, with SeventhProvisio139 "Y", the flag "N" and an amount of
                /// 250000, the flag is written but the amount is dropped. With SeventhProvisio139
                /// "N" and the flag "Y", both are dropped.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Same rule as the travel flag above: hidden only when SeventhProvisio139 equals
                /// "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Mirrors AmtSeventhProvisio139ii but checks IncrExpAggAmt1LkElctrctyPrYrFlg. The
                /// amount needs both SeventhProvisio139 not "N" and this flag exactly "Y";
                /// otherwise the long is left out even when it is non-zero.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Hidden only when SeventhProvisio139 is "N", under the same case-sensitive
                /// comparison as the two flags.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This list is not tied to SeventhProvisio139. A non-null list is written even
                /// when SeventhProvisio139 is "N", and an empty list is written as []. Only null
                /// drops it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// One row of the list above: a nature text and an amount. Int64 is the same type
                /// as long.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public Int64 clauseiv7provisio139iAmount { get; set; }
                }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// each follow this pattern: left out when null or "", otherwise written as the
                /// caller's text. The date members are plain strings, so no date format is applied
                /// or checked here.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (string.IsNullOrEmpty(ItrFilingDueDate))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Details for the 139(8A) part. PAN, Name, AssessmentYear, PreviouslyFiledForThisAY,
            /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod are always
            /// written. The Aadhaar members and the second previously-filed flag drop out when
            /// empty. The three nested objects drop out when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Same rule as PersonalinfoJson.AadhaarCardNo: null or "" leaves the key out.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// The enrolment id is checked independently of AadhaarCardNo, so both, one or
                /// neither may appear in the output.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                public string AssessmentYear { get; set; }
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// Only this second flag is optional; PreviouslyFiledForThisAY on the line above is
                /// always written.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Left out when null. When present, its ITRForm member may still be dropped by its
                /// own method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// Optional block of update reasons, notice date and DIN; it disappears entirely
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// Optional depreciation block; it disappears when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// Reasons are a list of single-string rows. The list has no attribute, so a null
                /// list inside an existing UpdatingInc is written as null, while an empty list is
                /// written as [].
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }

                    public string DateofNotice { get; set; }
                    /// <summary>
                    /// DateofNotice and DIN below are each left out when null or "".
                    /// </summary>
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// UnabsorbedDepreciation is always written. The per-year details in UDYear are
                /// dropped when that object is null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        /// <summary>
                        /// Each row names a year. The two text members after the year are optional
                        /// and omitted when null or empty.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string ReturnFiledEffectFlg { get; set; }
                            /// <summary>
                            /// ReturnFiledEffectFlg and ReturnType below use the same empty check,
                            /// so a row can be written with only its year.
                            /// </summary>
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }
                            public string ReturnType { get; set; }
                            public bool ShouldSerializeReturnType()
                            {
                                if (string.IsNullOrEmpty(ReturnType))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }

                /// <summary>
                /// ITRForm is dropped when empty. AcknowledgementNo and OrigRetFiledDate have no
                /// guard and are always written when this object exists.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
            }
            /// <summary>
            /// Income and deduction figures, mostly longs that are always written and default to 0.
            /// The nested breakdowns are optional. No member checks that a total matches its parts,
            /// for example that IncomeFromSal agrees with the salary lines above it.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Dropped when null. Each row pairs a country code text with an amount. The long
                /// IncomeNotified89A above is stored separately and is not summed from these rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public Int64 NOT89AAmount { get; set; }
                }
                public long IncomeNotifiedOther89A { get; set; }
                /// <summary>
                /// The exempt-allowance block is left out when null. Inside it, the detail list is
                /// also dropped when null, while the total is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Written only when SalNatureDesc is exactly "OTH". For any other nature
                        /// the key is dropped even when it holds text. When the nature is "OTH" the
                        /// key is written even if it is null, so a row with "OTH" and no text shows
                        /// "SalOthNatOfInc": null under default settings.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH")
                                return true;
                            else if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return false;
                        }
                        public Int64 SalOthAmount { get; set; }
                    }
                    /// <summary>
                    /// Stored as given; nothing sums AllwncExemptUs10Dtls into it.
                    /// </summary>
                    public Int64 TotalAllwncExemptUs10 { get; set; }
                }

                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// TypeOfHP is written when it has text or when either GrossRentReceived or
                /// InterestPayable is non-zero, negative values included. For example, with
                /// TypeOfHP null, GrossRentReceived 0 and InterestPayable 150000, the key is
                /// written as null. With all three empty or zero it is dropped.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// These seven house-property amounts are Int64 (long) value types. Each is always
                /// written and shows 0 when unset, whether or not TypeOfHP appears.
                /// </summary>
                public Int64 GrossRentReceived { get; set; }
                public Int64 TaxPaidlocalAuth { get; set; }
                public Int64 AnnualValue { get; set; }
                public Int64 StandardDeduction { get; set; }
                public Int64 InterestPayable { get; set; }
                public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                public Int64 TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }
                /// <summary>
                /// Optional breakdown of income from other sources; it disappears when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }

                public class OthersincJson
                {
                    /// <summary>
                    /// No attribute on this list, so a null list inside an existing OthersInc is
                    /// written as null.
                    /// </summary>
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    /// <summary>
                    /// One source row. OthSrcNatureDesc and OthSrcOthAmount are always written.
                    /// NOT89A, DividendInc and NOT89AInc drop out when null, and OthSrcOthNatOfInc
                    /// drops out when empty.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public Int64 NOT89AAmount { get; set; }
                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike SalOthNatOfInc, this check looks only at the row's own text and
                        /// ignores OthSrcNatureDesc.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        /// <summary>
                        /// Wraps a DateRange that is itself dropped when null. A non-null
                        /// DividendInc with a null DateRange is therefore written as an empty
                        /// object {}.
                        /// </summary>
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five period buckets, each an always-written Int64. Nothing adds them
                            /// up or compares them with OthSrcOthAmount.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public Int64 Upto15Of6 { get; set; }
                                public Int64 Upto15Of9 { get; set; }
                                public Int64 Up16Of9To15Of12 { get; set; }
                                public Int64 Up16Of12To15Of3 { get; set; }
                                public Int64 Up16Of3To31Of3 { get; set; }
                            }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        /// <summary>
                        /// Has the same shape as DividendIncJson, and the same {} output when its
                        /// DateRange is null.
                        /// </summary>
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// A separate type from the DaterangeJSon inside DividendIncJson
                            /// despite the identical members. A value of one cannot be assigned to
                            /// the other without copying each field.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public Int64 Upto15Of6 { get; set; }
                                public Int64 Upto15Of9 { get; set; }
                                public Int64 Up16Of9To15Of12 { get; set; }
                                public Int64 Up16Of12To15Of3 { get; set; }
                                public Int64 Up16Of3To31Of3 { get; set; }
                            }
                        }

                    }
                }
                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                /// <summary>
                /// GrossTotIncome and GrossTotIncomeIncLTCG112A are independent stored values.
                /// Nothing here derives one from the other or from LTCG112A.
                /// </summary>
                public long GrossTotIncome { get; set; }
                public long GrossTotIncomeIncLTCG112A { get; set; }
                /// <summary>
                /// This deduction block and DeductUndChapVIA below have no attribute, so either one
                /// left null is written as null under default settings.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                /// <summary>
                /// Carries the same long section members as DeductundchapviaJson, plus four
                /// strings: PRANNum, Section80DDBUsrType, NameOfSpecDisease80DDB and
                /// Form10BAAckNum. Each string is omitted when null or empty.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public string PRANNum { get; set; }
                    /// <summary>
                    /// Left out when null or "". The Section80CCD longs around it are written
                    /// regardless of whether this number is present.
                    /// </summary>
                    public bool ShouldSerializePRANNum()
                    {
                        if (string.IsNullOrEmpty(PRANNum))
                            return false;
                        else
                            return true;
                    }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// Section80DDBUsrType and NameOfSpecDisease80DDB below are checked separately,
                    /// so either can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType))
                            return false;
                        else
                            return true;
                    }
                    public string NameOfSpecDisease80DDB { get; set; }
                    public bool ShouldSerializeNameOfSpecDisease80DDB()
                    {
                        if (string.IsNullOrEmpty(NameOfSpecDisease80DDB))
                            return false;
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
                    public string Form10BAAckNum { get; set; }
                    /// <summary>
                    /// Left out when null or empty. Section80GG on the line above is always
                    /// written, even when this is dropped.
                    /// </summary>
                    public bool ShouldSerializeForm10BAAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10BAAckNum))
                            return false;
                        else
                            return true;
                    }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// A stored value only; nothing in this class sums the section members into it.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                /// <summary>
                /// Has only longs, all always written, mirroring the long members of
                /// UsrdeductundchapviaJson one for one. Nothing copies or caps values from that
                /// block into this one.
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
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Stored as given; no member here derives it from GrossTotIncome minus the
                /// deduction totals.
                /// </summary>
                public long TotalIncome { get; set; }
                /// <summary>
                /// The exempt-income block is dropped when null, and its detail list is dropped
                /// when null. ExemptIncAgriOthUs10Total is always written and is not summed from
                /// the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Depends only on the row's own OthNatOfInc text and ignores NatureDesc,
                        /// unlike the allowance rows, which key on "OTH".
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }

                    public long ExemptIncAgriOthUs10Total { get; set; }
                }
            }

            /// <summary>
            /// Tax computation figures, all longs and always written. The interest breakdown is a
            /// nested object with no attribute, so a null IntrstPay is written as null. Neither
            /// TotalIntrstPay nor TotTaxPlusIntrstPay is computed here.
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
                public long TotalIntrstPay { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                /// <summary>
                /// Four always-written longs. TotalIntrstPay in the parent is not derived from
                /// them.
                /// </summary>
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
            /// Taxes paid and balance. The nested TaxesPaid object has no attribute, so it is
            /// written as null when unset, and TotalTaxesPaid is not summed from its siblings.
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
                    public long TotalTaxesPaid { get; set; }
                }
                public long BalTaxPayable { get; set; }
            }

            /// <summary>
            /// RefundDue is always written. BankAccountDtls and its list carry no attributes, so
            /// null values in either are written as null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    /// <summary>
                    /// One bank row. Only AccountType is optional; IFSCCode, BankName,
                    /// BankAccountNo and UseForRefund are always written.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                        /// <summary>
                        /// AccountType is left out when null or "".
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            if (string.IsNullOrEmpty(AccountType))
                                return false;
                            else
                                return true;
                        }
                        public string UseForRefund { get; set; }
                    }
                }
            }

            /// <summary>
            /// Written under "PartB-ATI" because of the attribute on ITR1Json. Its long amounts are
            /// always written, HeadOfInc is written as null when unset, and the two payment
            /// schedules are dropped when null.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc { get; set; }
                /// <summary>
                /// Five head amounts and a Total, all stored values; Total is not computed from the
                /// five.
                /// </summary>
                public class HeadOfIncJson
                {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json share one shape: a wrapper holding a list of
                /// ITTaxPaymentsJson rows and a Total that is not summed from them.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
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
                /// One payment row, shared by both schedules above. DateDep is free text, and the
                /// serial and amount members are longs written as JSON numbers.
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long ReleifUS89 { get; set; }
            }

            /// <summary>
            /// Four optional donation categories, each dropped when null and each holding
            /// DoneeWithPan rows plus its own totals. The four overall totals of this class are
            /// always written and are not summed from the categories.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                /// <summary>
                /// The four category classes differ only in the names of their four total members.
                /// Nothing here fills those totals from the DoneeWithPan rows.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// One donee row, reused by all four categories. AddressDetail uses the shared
                /// AddressdetailJson type and has no attribute, so a null address is written as
                /// null.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// The detail list is dropped when null. The four totals are always written and are not
            /// computed from the rows.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                    /// DonationAmtCashDate is written only when DonationAmtCash is non-zero,
                    /// including negative amounts. For example, cash 5000 with the date null writes
                    /// the key as null, while cash 0 with a date set drops the date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0)
                            return false;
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
            /// Rows carry a date, cash and other-mode amounts, a reference number and an IFSCCode.
            /// Every row member is always written, and the list itself is dropped when null.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            /// Sec80DSelfFamSrCtznHealth has no attribute, so it is written as null when unset.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                /// <summary>
                /// Four groups of amounts, each with an optional insurance-detail object that is
                /// dropped when null. The two flag strings and every long are always written, and
                /// EligibleAmountOfDedn is a stored value, not a computed one.
                /// </summary>
                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }

                /// <summary>
                /// This class and the three after it share one shape: a list of Sch80DInsDtlsJson
                /// rows and a TotalPayments that is not summed from the list.
                /// </summary>
                public class Sec80DSelfFamHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }

                public class Sec80DSelfFamSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }

                public class Sec80DParentsHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }

                public class Sec80DParentsSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }

                /// <summary>
                /// One insurance row shared by all four detail classes. HealthInsAmt is a long; the
                /// insurer name and policy number are plain strings with no guard.
                /// </summary>
                public class Sch80DInsDtlsJson
                {
                    public string InsurerName { get; set; }
                    public string PolicyNo { get; set; }
                    public long HealthInsAmt { get; set; }
                }
            }

            /// <summary>
            /// Disability details. NatureOfDisability is dropped when null. Every other string is
            /// dropped when null or empty, and DeductionAmount is always written.
            /// </summary>
            public class Schedule80DDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }
                /// <summary>
                /// The attribute on TypeOfDisability handles null, and this method also drops "",
                /// so an empty value never reaches the output.
                /// </summary>
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability))
                        return false;
                    else
                        return true;
                }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    else
                        return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    else
                        return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    else
                        return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Same idea as Schedule80DDJSon but without the dependent and filing-date members.
            /// NatureOfDisability is dropped only when null, and the other strings are dropped when
            /// empty.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability))
                        return false;
                    else
                        return true;
                }
                public long DeductionAmount { get; set; }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Loan rows with an optional DateofLoan; every other row member is always written. The
            /// list is dropped when null, and TotalInterest80E is not summed from the rows.
            /// </summary>
            public class Schedule80EJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }
                public long TotalInterest80E { get; set; }
            }

            /// <summary>
            /// Same row shape as Schedule80EJSon, with the interest member named for its own
            /// schedule.
            /// </summary>
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }
                public long TotalInterest80EE { get; set; }
            }

            /// <summary>
            /// Same row shape as the 80E schedule. PropStmpDtyVal is an extra always-written long
            /// at schedule level.
            /// </summary>
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }
            }

            /// <summary>
            /// Same row shape plus VehicleRegNo, which has no guard and is always written.
            /// </summary>
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
                public long TotalInterest80EEB { get; set; }
            }

            /// <summary>
            /// Rows of amount and identification number. The list is dropped when null, and
            /// TotalAmt is not derived from it.
            /// </summary>
            public class Schedule80CJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public class Schedule80CDtlsJson
                {
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
                public long TotalAmt { get; set; }
            }

            /// <summary>
            /// Same loan-row shape as the 80E family; TotalInterestUs24B is stored, not summed.
            /// </summary>
            public class ScheduleUs24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUs24BDtlsJson> ScheduleUs24BDtls { get; set; }
                public class ScheduleUs24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
                public long TotalInterestUs24B { get; set; }
            }

            /// <summary>
            /// Placeofwork is dropped when null. Every long is always written, and
            /// EligbleExmpAllwncUs13A is a stored value, not computed from the salary and rent
            /// members.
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
            /// The row list has no attribute, so an existing schedule with a null list writes null.
            /// Each row names the employer through the shared EmployerordeductororcollectdetlJson.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }

                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }

                public long TotalTDSonSalaries { get; set; }
            }

            /// <summary>
            /// Rows share the deductor type with the salary rows and add section and year text.
            /// TotalTDSonOthThanSals is not summed from the rows.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public string TDSSection { get; set; }
                    public long AmtForTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }

                public long TotalTDSonOthThanSals { get; set; }
            }

            /// <summary>
            /// The total is declared before the list, so under declaration order it appears first
            /// in the output. Rows hold tenant identity and amounts, and AadhaarofTenant is dropped
            /// when empty.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }

                    public string TDSSection { get; set; }
                    public string NameOfTenant { get; set; }
                    public long GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }

            /// <summary>
            /// As with the TDS3 schedule, the total precedes the rows. Each row reuses the shared
            /// deductor type and holds collected and claimed amounts as longs.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public List <TCSJson> TCS { get; set; }

                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }

            /// <summary>
            /// Payment rows reuse the challan field names of ITTaxPaymentsJson but form a separate
            /// type with an optional PaymentType.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is left out when null or "". The BSR code, date, serial and
                    /// amount are always written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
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
            /// Three always-written longs. LongCap112A is not derived from the sale and cost
            /// members.
            /// </summary>
            public class LTCG112AJSon
            {
                public long TotSaleCnsdrn { get; set; }
                public long TotCstAcqisn { get; set; }
                public long LongCap112A { get; set; }
            }

            /// <summary>
            /// The Declaration object and the Capacity and Place strings have no guards, so unset
            /// values are written as null under default settings.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJson Declaration { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
                public string Capacity { get; set; }
                public string Place { get; set; }
            }

            /// <summary>
            /// Preparer details, dropped as a whole by the parent when null. Inside, all three
            /// members are always written.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Address shape shared by the donee rows in Schedule80G and Schedule80GGA.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// Unlike AddressJon.PinCode, this is a long. Copying the personal pin into it
                /// widens implicitly, but going the other way needs a cast that can overflow above
                /// 2,147,483,647.
                /// </summary>
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Deductor or collector identity shared by the TDS-on-salary, TDS-on-other-than-salary
            /// and TCS rows. Both strings are always written.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
