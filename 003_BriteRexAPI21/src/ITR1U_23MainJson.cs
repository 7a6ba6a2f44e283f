/*
 * Holds a typed model of an ITR1 return that Newtonsoft.Json writes to, or reads from, a JSON
 * document nested as ITR → ITR1 → one object per section. The root class wraps ITRJson, and
 * ITRJson's ITR1Json lists the sections. Each section's class is declared beside ITR1Json, and a
 * few leaf types (address detail, deductor detail, donee row, tax payment row) are reused by
 * several sections. JsonProperty attributes fix every key, NullValueHandling.Ignore drops absent
 * blocks, and ShouldSerialize methods drop optional keys when they are empty or when a sibling
 * flag rules them out. Nothing here computes a value: totals are carried exactly as set.
 */
namespace BriteRex.API21
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using Newtonsoft.Json;

    /// <summary>
    /// Outermost object of the document. Serializing an instance gives a JSON object with the
    /// single key "ITR". The property has no NullValueHandling of its own, so an unset ITR is
    /// written as null under default serializer settings rather than left out.
    /// </summary>
    public class ITR1U_23MainJson
    {
        /// <summary>
        /// When reading, Json.NET matches this key to the property through the attribute. It tries
        /// an exact match first and then falls back to a case-insensitive one. When writing, the
        /// exact spelling "ITR" is used.
        /// </summary>
        [JsonProperty("ITR")]
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Middle layer whose only property selects the form object. Every other class in this
        /// document is nested inside it, so outside code refers to them as
        /// ITR1U_23MainJson.ITRJson.&lt;TypeName&gt;. Moving a type out of this nesting changes its
        /// full name for every caller.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// The path ITR → ITR1 is fixed by these two attributes. A reader that expects that
            /// path finds nothing if either key name is changed.
            /// </summary>
            [JsonProperty("ITR1")]
            public ITR1Json ITR1 { get; set; }
            /// <summary>
            /// Collects the sections of the return. Json.NET writes them in declaration order,
            /// because no Order values are set. Sections that carry NullValueHandling.Ignore vanish
            /// when null. The others follow the serializer's null setting, so under defaults a null
            /// CreationInfo, PersonalInfo or Verification is written as "key": null.
            /// </summary>
            public class ITR1Json
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.CreationInfo]
                /// </summary>
                [JsonProperty("CreationInfo")]
                public CreationinfoJson CreationInfo { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Form_ITR1]
                /// </summary>
                [JsonProperty("Form_ITR1")]
                public Form_ITR1Json Form_ITR1 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PersonalInfo]
                /// </summary>
                [JsonProperty("PersonalInfo")]
                public PersonalinfoJson PersonalInfo { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.FilingStatus]
                /// </summary>
                [JsonProperty("FilingStatus")]
                public FilingstatusJson FilingStatus { get; set; }

                /// <summary>
                ///  PART A – 139(8A)
                /// </summary>
                [JsonProperty("PartA_139_8A")]
                public PartA_139_8AJson PartA_139_8A { get; set; }

                /// <summary>
                /// Holds income heads, deductions and their totals. It has no NullValueHandling, so
                /// leaving it null writes "ITR1_IncomeDeductions": null under default settings
                /// instead of dropping the key.
                /// </summary>
                [JsonProperty("ITR1_IncomeDeductions")]
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }

                /// <summary>
                ///  Computation of income and taxes
                /// </summary>
                [JsonProperty("ITR1_TaxComputation")]
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }

                /// <summary>
                ///  The part under head “Tax Paid”
                /// </summary>
                [JsonProperty("TaxPaid")]
                public TaxpaidJSon TaxPaid { get; set; }

                /// <summary>
                ///  Claim of refund in excess of taxes paid
                /// </summary>
                [JsonProperty("Refund")]
                public RefundJSon Refund { get; set; }

                /// <summary>
                ///  This is filled in case of updated return[#2] or by successor of business 
                /// referenced in Note to section 170(2)(vii). 
                /// 
                /// In this schedule find the aggregate income and aggregate tax and interest
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }

                /// <summary>
                ///  80G details relating to donations
                /// </summary>
                [JsonProperty("Schedule80G", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA] Schedule80GGA
                /// </summary>
                [JsonProperty("Schedule80GGA")]
                public Schedule80ggaJSon Schedule80GGA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80D] Schedule80D
                /// </summary>
                [JsonProperty("Schedule80D")]
                public Schedule80dJSon Schedule80D { get; set; }

                /// <summary>
                ///  TDS on Salary schedule from R.2(iv) as per Form 16,if presented
                /// </summary>
                [JsonProperty("TDSonSalaries", NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }

                /// <summary>
                ///  TDS schedule from R.2(iv) as per Form 16, if presented
                /// </summary>
                [JsonProperty("TDSonOthThanSals", NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }

                /// <summary>
                ///  ScheduleTDS3
                /// </summary>
                [JsonProperty("ScheduleTDS3Dtls", NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }

                /// <summary>
                ///  This schedule contains details of collection of tax at source
                /// </summary>
                [JsonProperty("ScheduleTCS", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }

                /// <summary>
                ///  This schedule contains break up of tax.
                /// </summary>
                [JsonProperty("TaxPayments", NullValueHandling = NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }

                /// <summary>
                ///  This is a declaration schedule, which is an integral part of the filing of Return of Income. The authentication of tax return has to be made in the manner as specified for respective option, which is chosen by the person who furnishes the return.
                /// </summary>
                [JsonProperty("Verification")]
                public VerificationJSon Verification { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.TaxReturnPreparer]
                /// </summary>
                [JsonProperty("TaxReturnPreparer", NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }

            /// <summary>
            /// Metadata about the software and the moment the JSON was produced. Every member is a
            /// string, so dates, version numbers and the digest are carried as already formatted
            /// text. No parsing or checking happens here.
            /// </summary>
            public class CreationinfoJson
            {
                /// <summary>
                ///  Software Version number
                /// </summary>
                [JsonProperty("SWVersionNo")]
                public string SWVersionNo { get; set; }

                /// <summary>
                ///  [BriteRexapp21.SWCreatedBy]
                /// </summary>
                [JsonProperty("SWCreatedBy")]
                public string SWCreatedBy { get; set; }

                /// <summary>
                /// Free text with no default value and no ShouldSerialize method. It is written
                /// even when null or empty.
                /// </summary>
                [JsonProperty("JSONCreatedBy")]
                public string JSONCreatedBy { get; set; }

                /// <summary>
                ///  System date
                /// </summary>
                [JsonProperty("JSONCreationDate")]
                public string JSONCreationDate { get; set; }

                /// <summary>
                /// Carried as an opaque string. Nothing in this class computes or verifies it, so
                /// it is written exactly as set, including null.
                /// </summary>
                [JsonProperty("Digest")]
                public string Digest { get; set; }

                /// <summary>
                /// The property initializer gives every new instance a fixed city value, so it is
                /// written even if no caller touches it. When reading, a present key replaces that
                /// value, and a missing key leaves the initializer's value in place.
                /// </summary>
                [JsonProperty("IntermediaryCity")]
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Identifies the form and the schema it follows. SchemaVer and FormVer start as
            /// "Ver1.0" through their initializers and so appear in output without being set.
            /// FormName, Description and AssessmentYear have no default and are written as null
            /// when unset.
            /// </summary>
            public class Form_ITR1Json
            {
                /// <summary>
                ///  Form Name
                /// </summary>
                [JsonProperty("FormName")]
                public string FormName { get; set; }

                /// <summary>
                ///  Name of Form
                /// </summary>
                [JsonProperty("Description")]
                public string Description { get; set; }

                /// <summary>
                ///  AY
                /// </summary>
                [JsonProperty("AssessmentYear")]
                public string AssessmentYear { get; set; }

                /// <summary>
                ///  Schema Version
                /// </summary>
                [JsonProperty("SchemaVer")]
                public string SchemaVer { get; set; } = "Ver1.0";

                /// <summary>
                ///  Form Version
                /// </summary>
                [JsonProperty("FormVer")]
                public string FormVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// Identity and contact block of the person filing. The two Aadhaar keys are optional
            /// and each is gated by its own ShouldSerialize method. The name and address are
            /// delegated to the nested AssesseenameJson and AddressJon types, which apply their own
            /// per-key rules.
            /// </summary>
            public class PersonalinfoJson
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PersonalInfo.AssesseeName]
                /// </summary>
                [JsonProperty("AssesseeName")]
                public AssesseenameJson AssesseeName { get; set; }

                /// <summary>
                /// Plain string with no format check and no ShouldSerialize method. It is written
                /// on every serialization, null included under default settings.
                /// </summary>
                [JsonProperty("PAN")]
                public string PAN { get; set; }

                /// <summary>
                /// Typed as the nested AddressJon. This property has no null handling of its own,
                /// so a null address is written as null under default settings rather than omitted.
                /// </summary>
                [JsonProperty("Address")]
                public AddressJon Address { get; set; }

                /// <summary>
                /// The date is kept as text. No parsing takes place, so whatever format the caller
                /// stores is what appears in the JSON.
                /// </summary>
                [JsonProperty("DOB")]
                public string DOB { get; set; }

                /// <summary>
                /// Free string whose values are not restricted here. Any code the caller sets is
                /// written unchanged.
                /// </summary>
                [JsonProperty("EmployerCategory")]
                public string EmployerCategory { get; set; }

                /// <summary>
                /// Optional key. Whether it appears at all is decided by
                /// ShouldSerializeAadhaarCardNo below, not by a NullValueHandling setting.
                /// </summary>
                [JsonProperty("AadhaarCardNo")]
                public string AadhaarCardNo { get; set; }

                /// <summary>
                /// Json.NET finds this method by its name: "ShouldSerialize" followed by the exact
                /// property name. It calls the method only while writing. A false result leaves the
                /// key out instead of writing an empty value. Renaming the property without
                /// renaming this method silently turns the check off, and the method has no effect
                /// when reading JSON.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    // IsNullOrEmpty treats only null and "" as empty. A value made of spaces, such
                    // as " ", still counts as present and is written.
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                ///  Aadhaar Enrolment Id - 28-digit number
                /// </summary>
                [JsonProperty("AadhaarEnrolmentId")]
                public string AadhaarEnrolmentId { get; set; }

                /// <summary>
                /// Applies the same rule to the enrolment id: null or "" omits the key, and any
                /// other text is written. The two Aadhaar keys are judged independently, so the
                /// output may hold both, one or neither of them.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    // Looks only at AadhaarEnrolmentId. It does not consult AadhaarCardNo, so
                    // nothing here prevents both keys from being written together.
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Splits the name into three parts. First and middle names are optional keys.
                /// SurNameOrOrgName has no ShouldSerialize method, so it is written on every
                /// serialization, null included under default settings.
                /// </summary>
                public class AssesseenameJson
                {
                    /// <summary>
                    /// Optional key, gated by ShouldSerializeFirstName just below it.
                    /// </summary>
                    [JsonProperty("FirstName")]
                    public string FirstName { get; set; }


                    /// <summary>
                    /// Drops FirstName when it is null or "". For example, a one-word name stored
                    /// only in SurNameOrOrgName produces an object with just the SurNameOrOrgName
                    /// key.
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        // Only null and "" count as absent here. A whitespace-only first name is
                        // still written.
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Optional key, gated by ShouldSerializeMiddleName. It is judged independently
                    /// of FirstName, so a middle name can appear without a first name.
                    /// </summary>
                    [JsonProperty("MiddleName")]
                    public string MiddleName { get; set; }

                    /// <summary>
                    /// Omits MiddleName when it is null or ""; otherwise writes it unchanged. The
                    /// method name must keep matching the property name exactly, or Json.NET stops
                    /// calling it.
                    /// </summary>
                    public bool ShouldSerializeMiddleName()
                    {
                        // Applies the same empty test as FirstName. Whitespace passes, so a middle
                        // name of " " is still emitted.
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Has no ShouldSerialize method, so this key remains even when the two
                    /// optional name parts are dropped. It is the part of the name that is never
                    /// conditionally removed here.
                    /// </summary>
                    [JsonProperty("SurNameOrOrgName")]
                    public string SurNameOrOrgName { get; set; }
                }

                /// <summary>
                /// Postal and contact details. Four text parts are optional, and their presence
                /// depends on Shared.IsValidText. The remaining members are written
                /// unconditionally. PinCode, CountryCodeMobile and MobileNo are value types, so
                /// they cannot be null and are written as 0 when unset under default settings.
                /// </summary>
                public class AddressJon
                {

                    /// <summary>
                    /// Has no NullValueHandling, so its presence depends only on
                    /// ShouldSerializeResidenceNo below.
                    /// </summary>
                    [JsonProperty("ResidenceNo")]
                    public string ResidenceNo { get; set; }

                    /// <summary>
                    /// Hands the decision to Shared.IsValidText: the key is written only when that
                    /// call returns true. The test for what counts as valid lives in that helper,
                    /// so changing it changes all four address checks in this class at once.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        // The branches just mirror the helper's result: true writes ResidenceNo
                        // and false omits it. No other field is consulted.
                        if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Carries two filters. Json.NET first asks ShouldSerializeResidenceName, and
                    /// NullValueHandling.Ignore then also drops a null value. The key appears only
                    /// when both allow it.
                    /// </summary>
                    [JsonProperty("ResidenceName", NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Uses the same helper as ResidenceNo. Because the check runs before the null
                    /// rule, a null name is dropped here whatever the helper would return.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        // Returns the helper's verdict unchanged. ResidenceName is judged on its
                        // own, independently of ResidenceNo.
                        if (Shared.IsValidText(ResidenceName))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Filtered twice, like ResidenceName: the ShouldSerialize check runs, and a
                    /// null value is also ignored.
                    /// </summary>
                    [JsonProperty("RoadOrStreet", NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }

                    /// <summary>
                    /// Passes RoadOrStreet to Shared.IsValidText and writes the key only on a true
                    /// result.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        // The decision reads only this property's value, so a street can be
                        // written while the residence fields are omitted.
                        if (Shared.IsValidText(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no NullValueHandling, so ShouldSerializeLocalityOrArea alone decides
                    /// whether this key is written.
                    /// </summary>
                    [JsonProperty("LocalityOrArea")]
                    public string LocalityOrArea { get; set; }

                    /// <summary>
                    /// Last of the four address parts gated by Shared.IsValidText. A false result
                    /// removes the key entirely.
                    /// </summary>
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        // Mirrors the helper's boolean. If the helper's rules change, this key's
                        // presence changes with them.
                        if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }


                    /// <summary>
                    /// Unlike the four parts above, this one has no check. It is written on every
                    /// serialization, null included under default settings.
                    /// </summary>
                    [JsonProperty("CityOrTownOrDistrict")]
                    public string CityOrTownOrDistrict { get; set; }

                    /// <summary>
                    /// Kept as a string code. Nothing here validates it or cross-checks it with
                    /// CountryCode.
                    /// </summary>
                    [JsonProperty("StateCode")]
                    public string StateCode { get; set; }

                    /// <summary>
                    /// Free string code with no ShouldSerialize method. It is written as set, and
                    /// no other address field depends on it.
                    /// </summary>
                    [JsonProperty("CountryCode")]
                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Typed as int, so an unset value writes 0, and leading zeros in a code cannot
                    /// be kept. Note that AddressdetailJson declares its PinCode as long, so
                    /// copying between the two types needs a conversion.
                    /// </summary>
                    [JsonProperty("PinCode")]
                    public int PinCode { get; set; }
                    /// <summary>
                    /// Dropped only when null, through NullValueHandling.Ignore; an empty string is
                    /// still written. It is independent of PinCode, so both keys may appear in the
                    /// same address.
                    /// </summary>
                    [JsonProperty("ZipCode", NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Value type, so it is written as 0 when unset under default settings. It is a
                    /// number, not text, so any leading zeros are lost.
                    /// </summary>
                    [JsonProperty("CountryCodeMobile")]
                    public int CountryCodeMobile { get; set; }

                    /// <summary>
                    /// Stored as long, so the number is written as a JSON number without quotes,
                    /// and any leading zero in the digits cannot be kept. Unset, it writes 0.
                    /// </summary>
                    [JsonProperty("MobileNo")]
                    public long MobileNo { get; set; }

                    /// <summary>
                    /// Free text with no format check. It is written exactly as set, null included.
                    /// </summary>
                    [JsonProperty("EmailAddress")]
                    public string EmailAddress { get; set; }
                }
            }

            /// <summary>
            /// Records how the return is filed. Most optional keys here depend on
            /// SeventhProvisio139: when it is exactly "N", the four flag and clause keys and both
            /// amounts are dropped, and each amount additionally needs its own flag to be exactly
            /// "Y". Receipt, notice and date keys are dropped when empty. These methods read
            /// sibling properties at write time, so the related values must all be set before the
            /// object is serialized.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                ///  ITR filing sec. Section Code 139 for E-Return
                /// </summary>
                [JsonProperty("ReturnFileSec")]
                public int ReturnFileSec { get; set; }


                /// <summary>
                /// New Tax Regime
                /// </summary>
                [JsonProperty("NewTaxRegime")]
                public string NewTaxRegime { get; set; }
                /// <summary>
                /// Drops NewTaxRegime when it is null or "". Any other value, including "N", is
                /// written unchanged.
                /// </summary>
                public bool ShouldSerializeNewTaxRegime()
                {
                    // String.IsNullOrEmpty here behaves the same as string.IsNullOrEmpty elsewhere
                    // in the class; the capital-S alias refers to the same method.
                    if (String.IsNullOrEmpty(NewTaxRegime))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// [clauseiv(7)ofPROVISO to section 139(1)]
                /// </summary>
                [JsonProperty("SeventhProvisio139")]
                public string SeventhProvisio139 { get; set; }

                /// <summary>
                /// A flag whose presence follows SeventhProvisio139, not its own value. If the gate
                /// allows it, a null flag is still written as null.
                /// </summary>
                [JsonProperty("IncrExpAggAmt2LkTrvFrgnCntryFlg")]
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Returns false only when SeventhProvisio139 equals "N" exactly. The comparison is
                /// ordinal and case-sensitive, so "n", "" or null all let the flag through. For
                /// example, SeventhProvisio139 = null writes this flag even if the flag is null
                /// too.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Typed as long. Without the method below it would be written as 0 in every
                /// return, whatever the flags say.
                /// </summary>
                [JsonProperty("AmtSeventhProvisio139ii")]
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Checks two conditions in order. First, SeventhProvisio139 "N" suppresses the
                /// amount outright. Otherwise, the amount appears only when
                /// IncrExpAggAmt2LkTrvFrgnCntryFlg is exactly "Y". Trace: SeventhProvisio139 "Y",
                /// flag "N", amount 0 writes the flag and omits the amount; flag "Y", amount 250000
                /// writes both.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    // The first test matters when the flag is left over from earlier input. With
                    // SeventhProvisio139 "N" and the flag still "Y", the amount is dropped anyway.
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// Second flag under the same gate as the travel flag. It appears whenever
                /// SeventhProvisio139 is anything other than exactly "N".
                /// </summary>
                [JsonProperty("IncrExpAggAmt1LkElctrctyPrYrFlg")]
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Mirrors ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg. It reads only
                /// SeventhProvisio139 and ignores the flag's own value.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    // Only the literal "N" suppresses the key. A lower-case "n" or a null value
                    // lets it through.
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Typed as long, so the check below is what keeps a 0 from appearing when the
                /// electricity flag is not "Y".
                /// </summary>
                [JsonProperty("AmtSeventhProvisio139iii")]
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Uses the same two-step rule as AmtSeventhProvisio139ii, but keys off
                /// IncrExpAggAmt1LkElctrctyPrYrFlg. Trace: SeventhProvisio139 "Y", electricity flag
                /// "Y", amount 150000 writes the amount; the same with the flag "N" omits it.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    // A flag value of "y" or "Yes" does not match "Y", so the amount is omitted in
                    // those cases.
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// Clause flag whose presence, like the other two flags, depends only on
                /// SeventhProvisio139.
                /// </summary>
                [JsonProperty("clauseiv7provisio139i")]
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Json.NET pairs this method with the property through the lower-case name
                /// clauseiv7provisio139i. The two names must stay identical for the check to keep
                /// running.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    // Returns false only for exactly "N" in SeventhProvisio139; every other value
                    // writes the clause flag.
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Details of others
                /// </summary>
                [JsonProperty("clauseiv7provisio139iDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// One row of the details list above. The list property has
                /// NullValueHandling.Ignore but no ShouldSerialize method, so it is written
                /// whenever it is non-null, even when SeventhProvisio139 is "N" and the clause flag
                /// itself is suppressed. An empty list is written as [].
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    /// <summary>
                    ///  Nature[OTHERS]
                    /// </summary>
                    [JsonProperty("clauseiv7provisio139iNature")]
                    public string clauseiv7provisio139iNature { get; set; }

                    /// <summary>
                    ///  Amount
                    /// </summary>
                    [JsonProperty("clauseiv7provisio139iAmount")]
                    public long clauseiv7provisio139iAmount { get; set; }
                }

                /// <summary>
                /// ITR-V acknowledgement number for that year
                /// </summary>
                [JsonProperty("ReceiptNo")]
                public string ReceiptNo { get; set; }
                /// <summary>
                /// Drops ReceiptNo when it is null or "". Nothing ties its presence to
                /// ReturnFileSec, so a receipt number is written for any filing section once it is
                /// set.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    // Only emptiness is tested; the receipt number's format is not checked.
                    if (String.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Notice number of that notice
                /// </summary>
                [JsonProperty("NoticeNo")]
                public string NoticeNo { get; set; }
                /// <summary>
                /// Omits NoticeNo when it is null or "". It is independent of NoticeDateUnderSec,
                /// so a notice number can be written without a date, and the other way round.
                /// </summary>
                public bool ShouldSerializeNoticeNo()
                {
                    // Uses the same empty test as the other optional keys in this class.
                    // Whitespace counts as present.
                    if (String.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Original return filed for that year
                /// </summary>
                [JsonProperty("OrigRetFiledDate")]
                public string OrigRetFiledDate { get; set; }
                /// <summary>
                /// Drops OrigRetFiledDate when it is empty. The date is kept as text, so its format
                /// is whatever the caller supplied.
                /// </summary>
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    // Reads only this property; it does not check ReceiptNo, even though the two
                    // describe the same earlier filing.
                    if (String.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Date of notice under section
                /// </summary>
                [JsonProperty("NoticeDateUnderSec")]
                public string NoticeDateUnderSec { get; set; }
                /// <summary>
                /// Omits the notice date when it is null or "". Its presence does not depend on
                /// NoticeNo.
                /// </summary>
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    // Whitespace-only text passes this test and is written.
                    if (String.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// The updated-return part of the form. PAN, Name and the Aadhaar values here are
            /// separate copies, not references to PersonalInfo, so changing one set does not change
            /// the other. The nested blocks UpdatingInc, RetrntoRedCarriedFL and Applicable_139_8A
            /// vanish when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.PAN]
                /// </summary>
                [JsonProperty("PAN")]
                public string PAN { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.Name]
                /// </summary>
                [JsonProperty("Name")]
                public string Name { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.AadhaarCardNo]
                /// </summary>
                [JsonProperty("AadhaarCardNo")]
                public string AadhaarCardNo { get; set; }

                /// <summary>
                /// Same rule as in PersonalinfoJson, applied to this section's own copy: null or ""
                /// omits the key.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    // Reads only this class's AadhaarCardNo; the value held in PersonalInfo is not
                    // consulted.
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId]
                /// </summary>
                [JsonProperty("AadhaarEnrolmentId")]
                public string AadhaarEnrolmentId { get; set; }

                /// <summary>
                /// Drops this section's enrolment id when it is empty. It is judged apart from
                /// AadhaarCardNo, so both may appear together.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    // Only null and "" count as absent.
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.AssessmentYear]
                /// </summary>
                [JsonProperty("AssessmentYear")]
                public string AssessmentYear { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY]
                /// </summary>
                [JsonProperty("PreviouslyFiledForThisAY")]
                public string PreviouslyFiledForThisAY { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A]
                /// </summary>
                [JsonProperty("PreviouslyFiledForThisAY_139_8A")]
                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                /// <summary>
                /// Omits PreviouslyFiledForThisAY_139_8A when it is empty. It is not linked to
                /// PreviouslyFiledForThisAY, which has no check and is always emitted.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    // An empty string and null both drop the key; any other text is written.
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// The whole block is dropped when null. When it is present, its ITRForm key may
                /// still be omitted by that class's own check.
                /// </summary>
                [JsonProperty("Applicable_139_8A", NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                /// <summary>
                /// Plain string with no check, written even when null under default settings.
                /// </summary>
                [JsonProperty("LaidOutIn_139_8A")]
                public string LaidOutIn_139_8A { get; set; }


                /// <summary>
                /// Free text written as set. It is not compared with ITRForm in Applicable_139_8A.
                /// </summary>
                [JsonProperty("ITRFormUpdatingInc")]
                public string ITRFormUpdatingInc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.UpdatingInc]
                /// </summary>
                [JsonProperty("UpdatingInc", NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod]
                /// </summary>
                [JsonProperty("UpdatedReturnDuringPeriod")]
                public string UpdatedReturnDuringPeriod { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL]
                /// </summary>
                [JsonProperty("RetrntoRedCarriedFL", NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// Holds the reasons list plus an optional notice date and DIN. The list has no
                /// NullValueHandling, so a null list is written as null under default settings.
                /// DateofNotice and DIN drop out when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Reasons for Updating Income Detail
                    /// </summary>
                    [JsonProperty("ReasonsForUpdatingIncDtls")]
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    /// <summary>
                    /// Wraps each reason in its own object, so the JSON array holds objects with
                    /// one key each rather than bare strings.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        /// <summary>
                        /// Reasons for Updating Income
                        /// </summary>
                        [JsonProperty("ReasonsForUpdatingIncome")]
                        public string ReasonsForUpdatingIncome { get; set; }
                    }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.UpdatingInc.DateofNotice]
                    /// </summary>
                    [JsonProperty("DateofNotice")]
                    public string DateofNotice { get; set; }

                    /// <summary>
                    /// Omits DateofNotice when it is null or "". It does not depend on the reasons
                    /// list or on DIN.
                    /// </summary>
                    public bool ShouldSerializeDateofNotice()
                    {
                        // Whitespace-only text passes and is written.
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.UpdatingInc.DIN]
                    /// </summary>
                    [JsonProperty("DIN")]
                    public string DIN { get; set; }
                    /// <summary>
                    /// Drops DIN when it is empty. It is judged independently of DateofNotice, so
                    /// either key can appear alone.
                    /// </summary>
                    public bool ShouldSerializeDIN()
                    {
                        // Only emptiness is tested; the DIN's format is not checked.
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// A string answer plus an optional year breakdown. UDYear is dropped when null.
                /// Nothing here ties the breakdown to the UnabsorbedDepreciation value, so the
                /// caller decides whether both appear.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation]
                    /// </summary>
                    [JsonProperty("UnabsorbedDepreciation")]
                    public string UnabsorbedDepreciation { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear]
                    /// </summary>
                    [JsonProperty("UDYear", NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }

                    /// <summary>
                    /// Wraps the list of year rows. The list property has no null handling, so a
                    /// present UDYear with a null list writes "UnabsorbedDepreciationYearDtls":
                    /// null under default settings.
                    /// </summary>
                    public class UDYearJson
                    {

                        /// <summary>
                        /// A list of row objects; an empty list is written as [].
                        /// </summary>
                        [JsonProperty("UnabsorbedDepreciationYearDtls")]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        /// <summary>
                        /// One year row. The year is always written, while the two flags are gated
                        /// on emptiness.
                        /// </summary>
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            /// <summary>
                            /// Year
                            /// </summary>
                            [JsonProperty("UnabsorbedDepreciationYear")]
                            public string UnabsorbedDepreciationYear { get; set; }

                            /// <summary>
                            /// Whether Return was filed this year
                            /// </summary>
                            [JsonProperty("ReturnFiledEffectFlg")]
                            public string ReturnFiledEffectFlg { get; set; }
                            /// <summary>
                            /// Drops ReturnFiledEffectFlg when it is null or "". It does not look
                            /// at ReturnType, so either flag can appear without the other.
                            /// </summary>
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                // A value of " " is still treated as present and written.
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Return Type
                            /// </summary>
                            [JsonProperty("ReturnType")]
                            public string ReturnType { get; set; }
                            /// <summary>
                            /// Omits ReturnType when it is empty. Its presence is not tied to
                            /// ReturnFiledEffectFlg being "Y".
                            /// </summary>
                            public bool ShouldSerializeReturnType()
                            {
                                // Same emptiness test as the flag above; no other field is read.
                                if (string.IsNullOrEmpty(ReturnType))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Identifies the earlier return. ITRForm is optional, while AcknowledgementNo and
                /// OrigRetFiledDate carry no check and are written even when null.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.Applicable_139_8A.ITRForm]
                    /// </summary>
                    [JsonProperty("ITRForm")]
                    public string ITRForm { get; set; }

                    /// <summary>
                    /// Drops ITRForm when it is null or "". This happens after the parent has
                    /// already decided to keep the block, so the block can be written without this
                    /// key.
                    /// </summary>
                    public bool ShouldSerializeITRForm()
                    {
                        // Only null and "" are treated as absent.
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.Applicable_139_8A.AcknowledgementNo]
                    /// </summary>
                    [JsonProperty("AcknowledgementNo")]
                    public string AcknowledgementNo { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate]
                    /// </summary>
                    [JsonProperty("OrigRetFiledDate")]
                    public string OrigRetFiledDate { get; set; }
                }
            }

            /// <summary>
            /// Amounts are long, so unset ones are written as 0 under default settings. They are
            /// independent fields, and nothing here sums them, so GrossSalary, NetSalary,
            /// IncomeFromSal, GrossTotIncome and TotalIncome are carried as the caller sets them.
            /// IncomeNotified89AType, AllwncExemptUs10, OthersInc and ExemptIncAgriOthUs10
            /// disappear when null. UsrDeductUndChapVIA and DeductUndChapVIA have no null handling
            /// of their own.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary]
                /// </summary>
                [JsonProperty("GrossSalary")]
                public long GrossSalary { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.Salary]
                /// </summary>
                [JsonProperty("Salary")]
                public long Salary { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue]
                /// </summary>
                [JsonProperty("PerquisitesValue")]
                public long PerquisitesValue { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary]
                /// </summary>
                [JsonProperty("ProfitsInSalary")]
                public long ProfitsInSalary { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A]
                /// </summary>
                [JsonProperty("IncomeNotified89A")]
                public long IncomeNotified89A { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType]
                /// </summary>
                [JsonProperty("IncomeNotified89AType", NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A]
                /// </summary>
                [JsonProperty("IncomeNotifiedOther89A")]
                public long IncomeNotifiedOther89A { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10]
                /// </summary>
                [JsonProperty("AllwncExemptUs10", NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A]
                /// </summary>
                [JsonProperty("Increliefus89A")]
                public long Increliefus89A { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.NetSalary]
                /// </summary>
                [JsonProperty("NetSalary")]
                public long NetSalary { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16]
                /// </summary>
                [JsonProperty("DeductionUs16")]
                public long DeductionUs16 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia]
                /// </summary>
                [JsonProperty("DeductionUs16ia")]
                public long DeductionUs16ia { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii]
                /// </summary>
                [JsonProperty("EntertainmentAlw16ii")]
                public long EntertainmentAlw16ii { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii]
                /// </summary>
                [JsonProperty("ProfessionalTaxUs16iii")]
                public long ProfessionalTaxUs16iii { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal]
                /// </summary>
                [JsonProperty("IncomeFromSal")]
                public long IncomeFromSal { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP]
                /// </summary>
                [JsonProperty("TypeOfHP")]
                public string TypeOfHP { get; set; }

                /// <summary>
                /// Writes the house-property type whenever it is set, and also when rent or
                /// interest is nonzero even if the type is empty. Trace: TypeOfHP null,
                /// GrossRentReceived 0, InterestPayable 200000 makes the second test true, so the
                /// key is written with a null value. With all three empty or zero the key is
                /// omitted. AnnualValue and the other house-property amounts are not consulted.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    // Any nonzero value counts, negative ones included, because the test is != 0.
                    // A non-empty TypeOfHP wins before the amounts are read.
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (this.GrossRentReceived != 0 || this.InterestPayable != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived]
                /// </summary>
                [JsonProperty("GrossRentReceived")]
                public long GrossRentReceived { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth]
                /// </summary>
                [JsonProperty("TaxPaidlocalAuth")]
                public long TaxPaidlocalAuth { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue]
                /// </summary>
                [JsonProperty("AnnualValue")]
                public long AnnualValue { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction]
                /// </summary>
                [JsonProperty("StandardDeduction")]
                public long StandardDeduction { get; set; }

                //InterestPayableOnBorrowedCapital
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable]
                /// </summary>
                [JsonProperty("InterestPayable")]
                public long InterestPayable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd]
                /// </summary>
                [JsonProperty("ArrearsUnrealizedRentRcvd")]
                public long ArrearsUnrealizedRentRcvd { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP]
                /// </summary>
                [JsonProperty("TotalIncomeOfHP")]
                public long TotalIncomeOfHP { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc]
                /// </summary>
                [JsonProperty("IncomeOthSrc")]
                public long IncomeOthSrc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc]
                /// </summary>
                [JsonProperty("OthersInc", NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia]
                /// </summary>
                [JsonProperty("DeductionUs57iia")]
                public long DeductionUs57iia { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS]
                /// </summary>
                [JsonProperty("Increliefus89AOS")]
                public long Increliefus89AOS { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome]
                /// </summary>
                [JsonProperty("GrossTotIncome")]
                public long GrossTotIncome { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA]
                /// </summary>
                [JsonProperty("UsrDeductUndChapVIA")]
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA]
                /// </summary>
                [JsonProperty("DeductUndChapVIA")]
                public DeductundchapviaJson DeductUndChapVIA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome]
                /// </summary>
                [JsonProperty("TotalIncome")]
                public long TotalIncome { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10]
                /// </summary>
                [JsonProperty("ExemptIncAgriOthUs10", NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }

                /// <summary>
                /// A row of country code and amount. Its shape matches NOT89AJson under
                /// OthersIncDtlsOthSrcJson, but it is a separate type, so one cannot be assigned to
                /// the other without copying field by field.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType.NOT89ACountrycode]
                    /// </summary>
                    [JsonProperty("NOT89ACountrycode")]
                    public string NOT89ACountrycode { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType.NOT89AAmount]
                    /// </summary>
                    [JsonProperty("NOT89AAmount")]
                    public long NOT89AAmount { get; set; }
                }

                /// <summary>
                /// Holds the exemption rows and a total. The rows list is dropped when null.
                /// TotalAllwncExemptUs10 is a stored long, not derived from the rows, so it is
                /// written as set even if the rows add up to something else.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls]
                    /// </summary>
                    [JsonProperty("AllwncExemptUs10Dtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10]
                    /// </summary>
                    [JsonProperty("TotalAllwncExemptUs10")]
                    public long TotalAllwncExemptUs10 { get; set; }

                    /// <summary>
                    /// One exemption row. SalOthNatOfInc depends on SalNatureDesc, while
                    /// SalNatureDesc and SalOthAmount are written unconditionally.
                    /// </summary>
                    public class AllwncExemptUs10DtlsType
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.SalNatureDesc]
                        /// </summary>
                        [JsonProperty("SalNatureDesc")]
                        public string SalNatureDesc { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.SalOthNatOfInc]
                        /// </summary>
                        [JsonProperty("SalOthNatOfInc")]
                        public string SalOthNatOfInc { get; set; }

                        /// <summary>
                        /// Writes SalOthNatOfInc only when SalNatureDesc equals "OTH" exactly. Both
                        /// remaining branches return false, so text in SalOthNatOfInc is dropped
                        /// for any other nature. Trace: SalNatureDesc "OTH", SalOthNatOfInc null
                        /// writes the key as null; SalNatureDesc "X", SalOthNatOfInc "bonus" omits
                        /// it.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            // The comparison is ordinal and case-sensitive, so "oth" or "OTH "
                            // does not match, and the description is dropped.
                            if (SalNatureDesc == "OTH")
                                return true;
                            else if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return false;
                        }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.SalOthAmount]
                        /// </summary>
                        [JsonProperty("SalOthAmount")]
                        public long SalOthAmount { get; set; }
                    }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc]
                /// </summary>
                public class OthersincJson
                {
                    /// <summary>
                    /// The list has no NullValueHandling, so a present OthersInc with a null list
                    /// writes null under default settings. An empty list writes [].
                    /// </summary>
                    [JsonProperty("OthersIncDtlsOthSrc")]
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }
                    /// <summary>
                    /// One other-source income row. Three optional sub-blocks, the NOT89A list,
                    /// DividendInc and NOT89AInc, are dropped when null. OthSrcOthNatOfInc drops
                    /// when empty. OthSrcOthAmount is a long and is written unconditionally.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.OthSrcNatureDesc]
                        /// </summary>
                        [JsonProperty("OthSrcNatureDesc")]
                        public string OthSrcNatureDesc { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89A]
                        /// </summary>
                        [JsonProperty("NOT89A", NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.OthSrcOthNatOfInc]
                        /// </summary>
                        [JsonProperty("OthSrcOthNatOfInc")]
                        public string OthSrcOthNatOfInc { get; set; }

                        /// <summary>
                        /// Unlike SalOthNatOfInc in the allowance rows, this check ignores
                        /// OthSrcNatureDesc and looks only at its own text. A description is
                        /// therefore written for any nature once it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            // Only null and "" count as absent; whitespace is written.
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.OthSrcOthAmount]
                        /// </summary>
                        [JsonProperty("OthSrcOthAmount")]
                        public long OthSrcOthAmount { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc]
                        /// </summary>
                        [JsonProperty("DividendInc", NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc]
                        /// </summary>
                        [JsonProperty("NOT89AInc", NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89A]
                        /// </summary>
                        public class NOT89AJson
                        {
                            /// <summary>
                            ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89ACountrycode]
                            /// </summary>
                            [JsonProperty("NOT89ACountrycode")]
                            public string NOT89ACountrycode { get; set; }

                            /// <summary>
                            ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AAmount]
                            /// </summary>
                            [JsonProperty("NOT89AAmount")]
                            public long NOT89AAmount { get; set; }
                        }

                        /// <summary>
                        /// Wraps a DateRange block. The parent drops DividendInc when it is null,
                        /// and this class drops DateRange when that is null. A DividendIncJson with
                        /// no DateRange therefore serializes as {}.
                        /// </summary>
                        public class DividendIncJson
                        {
                            /// <summary>
                            ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange]
                            /// </summary>
                            [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five long buckets, each written as 0 when unset under default
                            /// settings. Nothing here checks that they add up to OthSrcOthAmount or
                            /// to any other amount. This class is distinct from the same-named
                            /// class inside NOT89AIncJson.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange.Upto15Of6]
                                /// </summary>
                                [JsonProperty("Upto15Of6")]
                                public long Upto15Of6 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange.Upto15Of9]
                                /// </summary>
                                [JsonProperty("Upto15Of9")]
                                public long Upto15Of9 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange.Up16Of9To15Of12]
                                /// </summary>
                                [JsonProperty("Up16Of9To15Of12")]
                                public long Up16Of9To15Of12 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange.Up16Of12To15Of3]
                                /// </summary>
                                [JsonProperty("Up16Of12To15Of3")]
                                public long Up16Of12To15Of3 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.DividendInc.DateRange.Up16Of3To31Of3]
                                /// </summary>
                                [JsonProperty("Up16Of3To31Of3")]
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }

                        /// <summary>
                        /// Same shape as DividendIncJson: a single DateRange that is dropped when
                        /// null, leaving {} if nothing else is set.
                        /// </summary>
                        public class NOT89AIncJson
                        {
                            /// <summary>
                            ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange]
                            /// </summary>
                            [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Nested inside NOT89AIncJson, so its full type name differs from the
                            /// dividend version even though the fields and JSON keys match. Code
                            /// that moves values between the two must copy them field by field.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange.Upto15Of6]
                                /// </summary>
                                [JsonProperty("Upto15Of6")]
                                public long Upto15Of6 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange.Upto15Of9]
                                /// </summary>
                                [JsonProperty("Upto15Of9")]
                                public long Upto15Of9 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of9To15Of12]
                                /// </summary>
                                [JsonProperty("Up16Of9To15Of12")]
                                public long Up16Of9To15Of12 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of12To15Of3]
                                /// </summary>
                                [JsonProperty("Up16Of12To15Of3")]
                                public long Up16Of12To15Of3 { get; set; }

                                /// <summary>
                                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of3To31Of3]
                                /// </summary>
                                [JsonProperty("Up16Of3To31Of3")]
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA]
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C]
                    /// </summary>
                    [JsonProperty("Section80C")]
                    public long Section80C { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC]
                    /// </summary>
                    [JsonProperty("Section80CCC")]
                    public long Section80CCC { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE]
                    /// </summary>
                    [JsonProperty("Section80CCDEmployeeOrSE")]
                    public long Section80CCDEmployeeOrSE { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B]
                    /// </summary>
                    [JsonProperty("Section80CCD1B")]
                    public long Section80CCD1B { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer]
                    /// </summary>
                    [JsonProperty("Section80CCDEmployer")]
                    public long Section80CCDEmployer { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D]
                    /// </summary>
                    [JsonProperty("Section80D")]
                    public long Section80D { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDUsrType]
                    /// </summary>
                    [JsonProperty("Section80DDUsrType")]
                    public string Section80DDUsrType { get; set; }

                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDUsrType))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD]
                    /// </summary>
                    [JsonProperty("Section80DD")]
                    public long Section80DD { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType]
                    /// </summary>
                    [JsonProperty("Section80DDBUsrType")]
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB]
                    /// </summary>
                    [JsonProperty("Section80DDB")]
                    public long Section80DDB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E]
                    /// </summary>
                    [JsonProperty("Section80E")]
                    public long Section80E { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE]
                    /// </summary>
                    [JsonProperty("Section80EE")]
                    public long Section80EE { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA]
                    /// </summary>
                    [JsonProperty("Section80EEA")]
                    public long Section80EEA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB]
                    /// </summary>
                    [JsonProperty("Section80EEB")]
                    public long Section80EEB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G]
                    /// </summary>
                    [JsonProperty("Section80G")]
                    public long Section80G { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG]
                    /// </summary>
                    [JsonProperty("Section80GG")]
                    public long Section80GG { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA]
                    /// </summary>
                    [JsonProperty("Section80GGA")]
                    public long Section80GGA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC]
                    /// </summary>
                    [JsonProperty("Section80GGC")]
                    public long Section80GGC { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80UUsrType]
                    /// </summary>
                    [JsonProperty("Section80UUsrType")]
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80UUsrType))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U]
                    /// </summary>
                    [JsonProperty("Section80U")]
                    public long Section80U { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA]
                    /// </summary>
                    [JsonProperty("Section80TTA")]
                    public long Section80TTA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB]
                    /// </summary>
                    [JsonProperty("Section80TTB")]
                    public long Section80TTB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH]
                    /// </summary>
                    [JsonProperty("AnyOthSec80CCH")]
                    public long AnyOthSec80CCH { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions]
                    /// </summary>
                    [JsonProperty("TotalChapVIADeductions")]
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA]
                /// </summary>
                public class DeductundchapviaJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C]
                    /// </summary>
                    [JsonProperty("Section80C")]
                    public long Section80C { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC]
                    /// </summary>
                    [JsonProperty("Section80CCC")]
                    public long Section80CCC { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE]
                    /// </summary>
                    [JsonProperty("Section80CCDEmployeeOrSE")]
                    public long Section80CCDEmployeeOrSE { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B]
                    /// </summary>
                    [JsonProperty("Section80CCD1B")]
                    public long Section80CCD1B { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer]
                    /// </summary>
                    [JsonProperty("Section80CCDEmployer")]
                    public long Section80CCDEmployer { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D]
                    /// </summary>
                    [JsonProperty("Section80D")]
                    public long Section80D { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD]
                    /// </summary>
                    [JsonProperty("Section80DD")]
                    public long Section80DD { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB]
                    /// </summary>
                    [JsonProperty("Section80DDB")]
                    public long Section80DDB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E]
                    /// </summary>
                    [JsonProperty("Section80E")]
                    public long Section80E { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE]
                    /// </summary>
                    [JsonProperty("Section80EE")]
                    public long Section80EE { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA]
                    /// </summary>
                    [JsonProperty("Section80EEA")]
                    public long Section80EEA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB]
                    /// </summary>
                    [JsonProperty("Section80EEB")]
                    public long Section80EEB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G]
                    /// </summary>
                    [JsonProperty("Section80G")]
                    public long Section80G { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG]
                    /// </summary>
                    [JsonProperty("Section80GG")]
                    public long Section80GG { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA]
                    /// </summary>
                    [JsonProperty("Section80GGA")]
                    public long Section80GGA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC]
                    /// </summary>
                    [JsonProperty("Section80GGC")]
                    public long Section80GGC { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U]
                    /// </summary>
                    [JsonProperty("Section80U")]
                    public long Section80U { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA]
                    /// </summary>
                    [JsonProperty("Section80TTA")]
                    public long Section80TTA { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB]
                    /// </summary>
                    [JsonProperty("Section80TTB")]
                    public long Section80TTB { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH]
                    /// </summary>
                    [JsonProperty("AnyOthSec80CCH")]
                    public long AnyOthSec80CCH { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions]
                    /// </summary>
                    [JsonProperty("TotalChapVIADeductions")]
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10]
                /// </summary>
                public class Exemptincagriothus10Json
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls]
                    /// </summary>
                    [JsonProperty("ExemptIncAgriOthUs10Dtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total]
                    /// </summary>
                    [JsonProperty("ExemptIncAgriOthUs10Total")]
                    public long ExemptIncAgriOthUs10Total { get; set; }

                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.NatureDesc]
                        /// </summary>
                        [JsonProperty("NatureDesc")]
                        public string NatureDesc { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.OthNatOfInc]
                        /// </summary>
                        [JsonProperty("OthNatOfInc")]
                        public string OthNatOfInc { get; set; }

                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.OthAmount]
                        /// </summary>
                        [JsonProperty("OthAmount")]
                        public long OthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Carries the tax computation as set by the caller. Nothing here derives
            /// NetTaxLiability or TotTaxPlusIntrstPay from the other fields. All amounts are long,
            /// so unset ones write 0. IntrstPay has no null handling and is written as null under
            /// default settings when left unset.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                /// <summary>
                /// The first key written in this section, since declaration order sets the output
                /// order. It is a plain long with no check.
                /// </summary>
                [JsonProperty("TotalTaxPayable")]
                public long TotalTaxPayable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.Rebate87A]
                /// </summary>
                [JsonProperty("Rebate87A")]
                public long Rebate87A { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate]
                /// </summary>
                [JsonProperty("TaxPayableOnRebate")]
                public long TaxPayableOnRebate { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.EducationCess]
                /// </summary>
                [JsonProperty("EducationCess")]
                public long EducationCess { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability]
                /// </summary>
                [JsonProperty("GrossTaxLiability")]
                public long GrossTaxLiability { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.Section89]
                /// </summary>
                [JsonProperty("Section89")]
                public long Section89 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability]
                /// </summary>
                [JsonProperty("NetTaxLiability")]
                public long NetTaxLiability { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay]
                /// </summary>
                [JsonProperty("TotalIntrstPay")]
                public long TotalIntrstPay { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.IntrstPay]
                /// </summary>
                [JsonProperty("IntrstPay")]
                public IntrstpayJson IntrstPay { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay]
                /// </summary>
                [JsonProperty("TotTaxPlusIntrstPay")]
                public long TotTaxPlusIntrstPay { get; set; }

                /// <summary>
                /// Four long components. TotalIntrstPay in the parent is a separate field and is
                /// not summed from these, so the caller keeps the two consistent.
                /// </summary>
                public class IntrstpayJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A]
                    /// </summary>
                    [JsonProperty("IntrstPayUs234A")]
                    public long IntrstPayUs234A { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B]
                    /// </summary>
                    [JsonProperty("IntrstPayUs234B")]
                    public long IntrstPayUs234B { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C]
                    /// </summary>
                    [JsonProperty("IntrstPayUs234C")]
                    public long IntrstPayUs234C { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F]
                    /// </summary>
                    [JsonProperty("LateFilingFee234F")]
                    public long LateFilingFee234F { get; set; }
                }
            }

            /// <summary>
            /// Holds the payments block and the balance. BalTaxPayable is stored as given and is
            /// not computed from TaxesPaid or from the tax computation.
            /// </summary>
            public class TaxpaidJSon
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid]
                /// </summary>
                [JsonProperty("TaxesPaid")]
                public TaxespaidJson TaxesPaid { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.BalTaxPayable]
                /// </summary>
                [JsonProperty("BalTaxPayable")]
                public long BalTaxPayable { get; set; }

                /// <summary>
                /// Holds four payment amounts plus a total. TotalTaxesPaid is stored, not summed:
                /// if a caller sets AdvanceTax 10000 and TDS 5000 but leaves TotalTaxesPaid at 0,
                /// the JSON carries 0 as the total.
                /// </summary>
                public class TaxespaidJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid.AdvanceTax]
                    /// </summary>
                    [JsonProperty("AdvanceTax")]
                    public long AdvanceTax { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid.TDS]
                    /// </summary>
                    [JsonProperty("TDS")]
                    public long TDS { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid.TCS]
                    /// </summary>
                    [JsonProperty("TCS")]
                    public long TCS { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid.SelfAssessmentTax]
                    /// </summary>
                    [JsonProperty("SelfAssessmentTax")]
                    public long SelfAssessmentTax { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ITR1_TaxPaid.TaxesPaid.TaxesPaid]
                    /// </summary>
                    [JsonProperty("TotalTaxesPaid")]
                    public long TotalTaxesPaid { get; set; }
                }
            }

            /// <summary>
            /// Holds the refund amount and the bank block. BankAccountDtls has no null handling, so
            /// it is written as null under default settings when unset.
            /// </summary>
            public class RefundJSon
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ITR1_Refund.RefundDue]
                /// </summary>
                [JsonProperty("RefundDue")]
                public long RefundDue { get; set; }

                /// <summary>
                ///  Bank details where refund shall be credited. If multiple account number are mentioned, the one which is marked as preferred, shall be considered.
                /// </summary>
                [JsonProperty("BankAccountDtls")]
                public BankaccountdtlsJson BankAccountDtls { get; set; }

                /// <summary>
                /// Wraps the bank list so that the accounts appear under AddtnlBankDetails inside
                /// BankAccountDtls.
                /// </summary>
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// No NullValueHandling is set, and nothing here checks how many entries have
                    /// UseForRefund set. An empty list writes [].
                    /// </summary>
                    [JsonProperty("AddtnlBankDetails")]
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    /// <summary>
                    /// One bank account. The account number is a string, so leading zeros survive,
                    /// unlike the numeric PIN and mobile fields elsewhere. UseForRefund is free
                    /// text and is written as set.
                    /// </summary>
                    public class AddtnlbankdetailJson
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_Refund.BankAccountDtls.AddtnlBankDetails.IFSCCode]
                        /// </summary>
                        [JsonProperty("IFSCCode")]
                        public string IFSCCode { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_Refund.BankAccountDtls.AddtnlBankDetails.BankName]
                        /// </summary>
                        [JsonProperty("BankName")]
                        public string BankName { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_Refund.BankAccountDtls.AddtnlBankDetails.BankAccountNo]
                        /// </summary>
                        [JsonProperty("BankAccountNo")]
                        public string BankAccountNo { get; set; }

                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ITR1_Refund.BankAccountDtls.AddtnlBankDetails.UseForRefund]
                        /// </summary>
                        [JsonProperty("UseForRefund")]
                        public string UseForRefund { get; set; }
                    }
                }
            }

            /// <summary>
            /// Aggregate figures for the updated-return part, written under the hyphenated key
            /// given on the ITR1Json property, because a C# name cannot contain a hyphen. Amounts
            /// are independent longs. ScheduleIT1 and ScheduleIT2 are dropped when null, and each
            /// holds its own list of ITTaxPaymentsJson rows with a separate Total that is not
            /// summed here.
            /// </summary>
            public class PartB_ATIJson
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc]
                /// </summary>
                [JsonProperty("HeadOfInc")]
                public HeadOfIncJson HeadOfInc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.LatestTotInc]
                /// </summary>
                [JsonProperty("LatestTotInc")]
                public long LatestTotInc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.UpdatedTotInc]
                /// </summary>
                [JsonProperty("UpdatedTotInc")]
                public long UpdatedTotInc { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.AmtPayable]
                /// </summary>
                [JsonProperty("AmtPayable")]
                public long AmtPayable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.AmtRefundable]
                /// </summary>
                [JsonProperty("AmtRefundable")]
                public long AmtRefundable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.LastAmtPayable]
                /// </summary>
                [JsonProperty("LastAmtPayable")]
                public long LastAmtPayable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.Refund]
                /// </summary>
                [JsonProperty("Refund")]
                public long Refund { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TotRefund]
                /// </summary>
                [JsonProperty("TotRefund")]
                public long TotRefund { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.FeeIncUS234F]
                /// </summary>
                [JsonProperty("FeeIncUS234F")]
                public long FeeIncUS234F { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.RegAssessementTAX]
                /// </summary>
                [JsonProperty("RegAssessementTAX")]
                public long RegAssessementTAX { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.AggrLiabilityRefund]
                /// </summary>
                [JsonProperty("AggrLiabilityRefund")]
                public long AggrLiabilityRefund { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.AggrLiabilityNoRefund]
                /// </summary>
                [JsonProperty("AggrLiabilityNoRefund")]
                public long AggrLiabilityNoRefund { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.AddtnlIncTax]
                /// </summary>
                [JsonProperty("AddtnlIncTax")]
                public long AddtnlIncTax { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.NetPayable]
                /// </summary>
                [JsonProperty("NetPayable")]
                public long NetPayable { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxUS140B]
                /// </summary>
                [JsonProperty("TaxUS140B")]
                public long TaxUS140B { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxDue10_11]
                /// </summary>
                [JsonProperty("TaxDue10_11")]
                public long TaxDue10_11 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ScheduleIT1]
                /// </summary>
                [JsonProperty("ScheduleIT1", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ScheduleIT2]
                /// </summary>
                [JsonProperty("ScheduleIT2", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }

                /// <summary>
                ///  Relief u/s 89
                /// </summary>
                [JsonProperty("ReleifUS89")]
                public long ReleifUS89 { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ScheduleIT1]
                /// </summary>
                public class ScheduleIT1Json
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxPayment]
                    /// </summary>
                    [JsonProperty("TaxPayment1")]
                    public TaxPayment1Json TaxPayment1 { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.Total]
                    /// </summary>
                    [JsonProperty("Total")]
                    public long Total { get; set; }

                    /// <summary>
                    /// Adds one level of nesting, so the rows are written under
                    /// ScheduleIT1.TaxPayment1.ITTaxPayments. The list has no null handling and
                    /// writes null when unset.
                    /// </summary>
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxPayment.ITTaxPayments]
                        /// </summary>
                        [JsonProperty("ITTaxPayments")]
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ScheduleIT2]
                /// </summary>
                public class ScheduleIT2Json
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxPayment]
                    /// </summary>
                    [JsonProperty("TaxPayment2")]
                    public TaxPayment2Json TaxPayment2 { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.Total]
                    /// </summary>
                    [JsonProperty("Total")]
                    public long Total { get; set; }

                    /// <summary>
                    /// Mirrors TaxPayment1Json under ScheduleIT2. Both wrappers use the shared
                    /// ITTaxPaymentsJson row type, so the same row object can be placed in either
                    /// list.
                    /// </summary>
                    public class TaxPayment2Json
                    {
                        /// <summary>
                        ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.TaxPayment.ITTaxPayments]
                        /// </summary>
                        [JsonProperty("ITTaxPayments")]
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments]
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.slno]
                    /// </summary>
                    [JsonProperty("slno")]
                    public long slno { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.BSRCode]
                    /// </summary>
                    [JsonProperty("BSRCode")]
                    public string BSRCode { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.dateDep]
                    /// </summary>
                    [JsonProperty("DateDep")]
                    public string DateDep { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.srlNoOfChaln]
                    /// </summary>
                    [JsonProperty("SrlNoOfChaln")]
                    public long SrlNoOfChaln { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.Amt]
                    /// </summary>
                    [JsonProperty("Amt")]
                    public long Amt { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc]
                /// </summary>
                public class HeadOfIncJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc.Salaries]
                    /// </summary>
                    [JsonProperty("Salaries")]
                    public long Salaries { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc.IncomeFromHP]
                    /// </summary>
                    [JsonProperty("IncomeFromHP")]
                    public long IncomeFromHP { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.IncomeFromBP.totalBP]
                    /// </summary>
                    [JsonProperty("IncomeFromBP")]
                    public long IncomeFromBP { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.IncomeFromCG.totalCG]
                    /// </summary>
                    [JsonProperty("IncomeFromCG")]
                    public long IncomeFromCG { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc.IncomeFromOS]
                    /// </summary>
                    [JsonProperty("IncomeFromOS")]
                    public long IncomeFromOS { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.HeadOfInc.Total]
                    /// </summary>
                    [JsonProperty("Total")]
                    public long Total { get; set; }
                }
            }

            /// <summary>
            ///  [BriteRexapp21.ITR.ITR1.Schedule80g]
            /// </summary>
            public class Schedule80gJSon
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent]
                /// </summary>
                [JsonProperty("Don100Percent", NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don50PercentNoApprReqd]
                /// </summary>
                [JsonProperty("Don50PercentNoApprReqd", NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100PercentApprReqd]
                /// </summary>
                [JsonProperty("Don100PercentApprReqd", NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don50PercentApprReqd]
                /// </summary>
                [JsonProperty("Don50PercentApprReqd", NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.TotalDonationsUs80G.TotalDonationsUs80GCash]
                /// </summary>
                [JsonProperty("TotalDonationsUs80GCash")]
                public long TotalDonationsUs80GCash { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.TotalDonationsUs80G.TotalDonationsUs80GOtherMode]
                /// </summary>
                [JsonProperty("TotalDonationsUs80GOtherMode")]
                public long TotalDonationsUs80GOtherMode { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.TotalDonationsUs80G.TotalDonationsUs80G]
                /// </summary>
                [JsonProperty("TotalDonationsUs80G")]
                public long TotalDonationsUs80G { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.TotalDonationsUs80G.TotalEligibleDonationsUs80G]
                /// </summary>
                [JsonProperty("TotalEligibleDonationsUs80G")]
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent]
                /// </summary>
                public class Don100percentJson
                {
                    /// <summary>
                    /// Rows use DoneewithpanJson, which is shared with the other three donation
                    /// categories. The list has no NullValueHandling, so it writes null under
                    /// default settings when unset, even though the category object itself is
                    /// dropped when null.
                    /// </summary>
                    [JsonProperty("DoneeWithPan")]
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    /// <summary>
                    /// Cash total for this category, held as a long. It is not summed from the
                    /// rows' DonationAmtCash values.
                    /// </summary>
                    [JsonProperty("TotDon100PercentCash")]
                    public long TotDon100PercentCash { get; set; }

                    /// <summary>
                    /// Total of non-cash donations in this category, stored as given and written as
                    /// 0 when unset.
                    /// </summary>
                    [JsonProperty("TotDon100PercentOtherMode")]
                    public long TotDon100PercentOtherMode { get; set; }

                    /// <summary>
                    /// Category total. Nothing enforces that it equals cash plus other mode: with
                    /// 3000 cash and 2000 other mode and this left at 0, the JSON carries 0.
                    /// </summary>
                    [JsonProperty("TotDon100Percent")]
                    public long TotDon100Percent { get; set; }

                    /// <summary>
                    /// Eligible portion for the category. It is not derived from TotDon100Percent,
                    /// so the caller supplies the eligible figure directly.
                    /// </summary>
                    [JsonProperty("TotEligibleDon100Percent")]
                    public long TotEligibleDon100Percent { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don50PercentNoApprReqd]
                /// </summary>
                public class Don50percentnoapprreqdJson
                {
                    /// <summary>
                    /// Shares the donee row type with the other categories. A row added to this
                    /// list carries the same fields as in the 100-percent list.
                    /// </summary>
                    [JsonProperty("DoneeWithPan")]
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    /// <summary>
                    /// Cash total for the 50-percent no-approval category, stored, not summed from
                    /// the rows.
                    /// </summary>
                    [JsonProperty("TotDon50PercentNoApprReqdCash")]
                    public long TotDon50PercentNoApprReqdCash { get; set; }

                    /// <summary>
                    /// Other-mode total for this category, written as set, or 0 when unset.
                    /// </summary>
                    [JsonProperty("TotDon50PercentNoApprReqdOtherMode")]
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                    /// <summary>
                    /// Category total with no link enforced to the cash and other-mode figures
                    /// above.
                    /// </summary>
                    [JsonProperty("TotDon50PercentNoApprReqd")]
                    public long TotDon50PercentNoApprReqd { get; set; }

                    /// <summary>
                    /// Eligible amount for this category, supplied by the caller. Nothing here
                    /// applies a percentage to TotDon50PercentNoApprReqd.
                    /// </summary>
                    [JsonProperty("TotEligibleDon50Percent")]
                    public long TotEligibleDon50Percent { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100PercentApprReqd]
                /// </summary>
                public class Don100percentapprreqdJson
                {
                    /// <summary>
                    /// Rows for the 100-percent approval-required category, using the same
                    /// DoneewithpanJson type. A null list is written as null under default
                    /// settings.
                    /// </summary>
                    [JsonProperty("DoneeWithPan")]
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    /// <summary>
                    /// Cash total for this category, stored as a long and not recomputed.
                    /// </summary>
                    [JsonProperty("TotDon100PercentApprReqdCash")]
                    public long TotDon100PercentApprReqdCash { get; set; }

                    /// <summary>
                    /// Other-mode total, independent of the rows.
                    /// </summary>
                    [JsonProperty("TotDon100PercentApprReqdOtherMode")]
                    public long TotDon100PercentApprReqdOtherMode { get; set; }

                    /// <summary>
                    /// Category total, carried as given even if it disagrees with the two
                    /// components.
                    /// </summary>
                    [JsonProperty("TotDon100PercentApprReqd")]
                    public long TotDon100PercentApprReqd { get; set; }

                    /// <summary>
                    /// Eligible amount for the 100-percent approval-required category, written as
                    /// set.
                    /// </summary>
                    [JsonProperty("TotEligibleDon100PercentApprReqd")]
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don50PercentApprReqd]
                /// </summary>
                public class Don50percentapprreqdJson
                {
                    /// <summary>
                    /// Rows for the 50-percent approval-required category. This is the fourth list
                    /// sharing DoneewithpanJson.
                    /// </summary>
                    [JsonProperty("DoneeWithPan")]
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    /// <summary>
                    /// Cash total for this category. No check ties it to the rows.
                    /// </summary>
                    [JsonProperty("TotDon50PercentApprReqdCash")]
                    public long TotDon50PercentApprReqdCash { get; set; }

                    /// <summary>
                    /// Other-mode total, a stored long written as 0 when unset.
                    /// </summary>
                    [JsonProperty("TotDon50PercentApprReqdOtherMode")]
                    public long TotDon50PercentApprReqdOtherMode { get; set; }

                    /// <summary>
                    /// Category total. Its value is whatever the caller assigned.
                    /// </summary>
                    [JsonProperty("TotDon50PercentApprReqd")]
                    public long TotDon50PercentApprReqd { get; set; }

                    /// <summary>
                    /// Eligible amount for the 50-percent approval-required category. It is not
                    /// calculated from the total.
                    /// </summary>
                    [JsonProperty("TotEligibleDon50PercentApprReqd")]
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// Shared row type for all four 80G categories, so a field added here appears in
                /// every one of them. ArnNbr drops when null, but an empty string is still written.
                /// AddressDetail has no null handling. The four amounts are independent longs;
                /// DonationAmt is not computed from cash plus other mode.
                /// </summary>
                public class DoneewithpanJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DoneeWithPanName]
                    /// </summary>
                    [JsonProperty("DoneeWithPanName")]
                    public string DoneeWithPanName { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DoneePAN]
                    /// </summary>
                    [JsonProperty("DoneePAN")]
                    public string DoneePAN { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.ArnNbr]
                    /// </summary>
                    [JsonProperty("ArnNbr", NullValueHandling = NullValueHandling.Ignore)]
                    public string  ArnNbr { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DonationDtls.AddressDetail]
                    /// </summary>
                    [JsonProperty("AddressDetail")]
                    public AddressdetailJson AddressDetail { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DonationDtls.DonationAmtCash]
                    /// </summary>
                    [JsonProperty("DonationAmtCash")]
                    public long DonationAmtCash { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DonationDtls.DonationAmtOtherMode]
                    /// </summary>
                    [JsonProperty("DonationAmtOtherMode")]
                    public long DonationAmtOtherMode { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DonationDtls.DonationAmt]
                    /// </summary>
                    [JsonProperty("DonationAmt")]
                    public long DonationAmt { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80g.Don100Percent.DonationDtls.EligibleDonationAmt]
                    /// </summary>
                    [JsonProperty("EligibleDonationAmt")]
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            ///  Schedule80GGA
            /// </summary>
            public class Schedule80ggaJSon
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev]
                /// </summary>
                [JsonProperty("DonationDtlsSciRsrchRuralDev", NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA]
                /// </summary>
                [JsonProperty("TotalDonationAmtCash80GGA")]
                public long TotalDonationAmtCash80GGA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA]
                /// </summary>
                [JsonProperty("TotalDonationAmtOtherMode80GGA")]
                public long TotalDonationAmtOtherMode80GGA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA]
                /// </summary>
                [JsonProperty("TotalDonationsUs80GGA")]
                public long TotalDonationsUs80GGA { get; set; }

                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA]
                /// </summary>
                [JsonProperty("TotalEligibleDonationAmt80GGA")]
                public long TotalEligibleDonationAmt80GGA { get; set; }

                /// <summary>
                /// One donation row for this schedule. It uses the shared AddressdetailJson for the
                /// donee's address. DonationAmtCashDate is the only key here whose presence depends
                /// on another field.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed]
                    /// </summary>
                    [JsonProperty("RelevantClauseUndrDedClaimed")]
                    public string RelevantClauseUndrDedClaimed { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.NameOfDonee]
                    /// </summary>
                    [JsonProperty("NameOfDonee")]
                    public string NameOfDonee { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.AddressDetail]
                    /// </summary>
                    [JsonProperty("AddressDetail")]
                    public AddressdetailJson AddressDetail { get; set; }

                    /// <summary>
                    /// Plain string with no check and no NullValueHandling, written even when null.
                    /// </summary>
                    [JsonProperty("DoneePAN")]
                    public string DoneePAN { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.DonationAmtCash]
                    /// </summary>
                    [JsonProperty("DonationAmtCash")]
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// Its presence depends on DonationAmtCash, not on whether the date itself is
                    /// set.
                    /// </summary>
                    [JsonProperty("DonationAmtCashDate")]
                    public string DonationAmtCashDate { get; set; }

                    /// <summary>
                    /// Omits the date when the cash amount is exactly 0 and writes it for any other
                    /// amount, negative included. Trace: DonationAmtCash 5000 with no date set
                    /// writes the key as null; DonationAmtCash 0 with a date set omits the date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        // Reads DonationAmtCash at write time, so setting the amount after the
                        // date still governs the output.
                        if (this.DonationAmtCash == 0)
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Other-mode amount, written unconditionally as a long.
                    /// </summary>
                    [JsonProperty("DonationAmtOtherMode")]
                    public long DonationAmtOtherMode { get; set; }

                    /// <summary>
                    /// Total for the row, stored as given and not derived from cash plus other
                    /// mode.
                    /// </summary>
                    [JsonProperty("DonationAmt")]
                    public long DonationAmt { get; set; }

                    /// <summary>
                    /// Eligible amount for the row, supplied by the caller with no limit checked
                    /// against DonationAmt.
                    /// </summary>
                    [JsonProperty("EligibleDonationAmt")]
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            ///  [BriteRexapp21.ITR.ITR1.Schedule80D]
            /// </summary>
            public class Schedule80dJSon
            {
                /// <summary>
                ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth]
                /// </summary>
                [JsonProperty("Sec80DSelfFamSrCtznHealth")]
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Section 80DSelfFam-SrCtznHealth
                /// </summary>
                public class Sec80dselffamsrctznhealthJSon
                {
                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag]
                    /// </summary>
                    [JsonProperty("SeniorCitizenFlag")]
                    public string SeniorCitizenFlag { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily]
                    /// </summary>
                    [JsonProperty("SelfAndFamily")]
                    public long SelfAndFamily { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam]
                    /// </summary>
                    [JsonProperty("HealthInsPremSlfFam")]
                    public long HealthInsPremSlfFam { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam]
                    /// </summary>
                    [JsonProperty("PrevHlthChckUpSlfFam")]
                    public long PrevHlthChckUpSlfFam { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen]
                    /// </summary>
                    [JsonProperty("SelfAndFamilySeniorCitizen")]
                    public long SelfAndFamilySeniorCitizen { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn]
                    /// </summary>
                    [JsonProperty("HlthInsPremSlfFamSrCtzn")]
                    public long HlthInsPremSlfFamSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn]
                    /// </summary>
                    [JsonProperty("PrevHlthChckUpSlfFamSrCtzn")]
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn]
                    /// </summary>
                    [JsonProperty("MedicalExpSlfFamSrCtzn")]
                    public long MedicalExpSlfFamSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag]
                    /// </summary>
                    [JsonProperty("ParentsSeniorCitizenFlag")]
                    public string ParentsSeniorCitizenFlag { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents]
                    /// </summary>
                    [JsonProperty("Parents")]
                    public long Parents { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents]
                    /// </summary>
                    [JsonProperty("HlthInsPremParents")]
                    public long HlthInsPremParents { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents]
                    /// </summary>
                    [JsonProperty("PrevHlthChckUpParents")]
                    public long PrevHlthChckUpParents { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen]
                    /// </summary>
                    [JsonProperty("ParentsSeniorCitizen")]
                    public long ParentsSeniorCitizen { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn]
                    /// </summary>
                    [JsonProperty("HlthInsPremParentsSrCtzn")]
                    public long HlthInsPremParentsSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn]
                    /// </summary>
                    [JsonProperty("PrevHlthChckUpParentsSrCtzn")]
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn]
                    /// </summary>
                    [JsonProperty("MedicalExpParentsSrCtzn")]
                    public long MedicalExpParentsSrCtzn { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn]
                    /// </summary>
                    [JsonProperty("EligibleAmountOfDedn")]
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            /// <summary>
            ///  TDS on Salary schedule from R.2(iv) as per Form 16
            /// </summary>
            public class TdsonsalariesJSon
            {
                /// <summary>
                ///  Details regarding TDS. Max can be 99
                /// </summary>
                [JsonProperty("TDSonSalary")]
                public List<TdsonsalaryJson> TDSonSalary { get; set; }

                /// <summary>
                ///  total of 17(iii) in all Details"
                /// </summary>
                [JsonProperty("TotalTDSonSalaries")]
                public long TotalTDSonSalaries { get; set; }

                /// <summary>
                /// One TDS-on-salary row. The deductor's TAN and name sit in the shared
                /// EmployerordeductororcollectdetlJson, which is also used by the non-salary TDS
                /// and TCS rows. Its two amounts are independent longs.
                /// </summary>
                public class TdsonsalaryJson
                {
                    /// <summary>
                    ///  TAN of Employer/Deductor/Buyer/Collecter
                    /// </summary>
                    [JsonProperty("EmployerOrDeductorOrCollectDetl")]
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    ///  Income chargeable under the head Salaries#
                    /// </summary>
                    [JsonProperty("IncChrgSal")]
                    public long IncChrgSal { get; set; }

                    /// <summary>
                    ///  Total TDS deducted on Salary#1
                    /// </summary>
                    [JsonProperty("TotalTDSSal")]
                    public long TotalTDSSal { get; set; }
                }
            }

            /// <summary>
            ///  TDS schedule from R.2(iv) as per Form 16, if presented
            /// </summary>
            public class TdsonoththansalsJSon
            {
                /// <summary>
                /// The list has no null handling. TotalTDSonSalaries-style totals in this class are
                /// stored separately and are not summed from these rows.
                /// </summary>
                [JsonProperty("TDSonOthThanSal")]
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }

                /// <summary>
                ///  total of 17(vi) in all Details"
                /// </summary>
                [JsonProperty("TotalTDSonOthThanSals")]
                public long TotalTDSonOthThanSals { get; set; }

                /// <summary>
                /// One non-salary TDS row. ClaimOutOfTotTDSOnAmtPaid is a separate long, and
                /// nothing here limits it to TotTDSOnAmtPaid, so a claim larger than the deducted
                /// amount is written as given. DeductedYr is free text.
                /// </summary>
                public class TdsonoththansalJson
                {
                    /// <summary>
                    ///  Employeer
                    /// </summary>
                    [JsonProperty("EmployerOrDeductorOrCollectDetl")]
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    ///  Amount paid/credited
                    /// </summary>
                    [JsonProperty("AmtForTaxDeduct")]
                    public long AmtForTaxDeduct { get; set; }

                    /// <summary>
                    ///  FinancialYear
                    /// </summary>
                    [JsonProperty("DeductedYr")]
                    public string DeductedYr { get; set; }

                    /// <summary>
                    ///  Total TDS deducted on Amount paid
                    /// </summary>
                    [JsonProperty("TotTDSOnAmtPaid")]
                    public long TotTDSOnAmtPaid { get; set; }
                    
                    /// <summary>
                    ///  Claimed out of amount paid
                    /// </summary>
                    [JsonProperty("ClaimOutOfTotTDSOnAmtPaid")]
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }
            }

            /// <summary>
            ///  ScheduleTDS3
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                /// <summary>
                ///  Sum of all the TDS claimed total based on all the TDS details
                /// </summary>
                [JsonProperty("TotalTDS3Details")]
                public long TotalTDS3Details { get; set; }

                /// <summary>
                /// Rows of rent-related TDS details. TotalTDS3Details above is stored, not computed
                /// from them.
                /// </summary>
                [JsonProperty("TDS3Details")]
                public List<Tds3detailsJson> TDS3Details { get; set; }

                /// <summary>
                /// One tenant row. PANofTenant is written in every case, while AadhaarofTenant
                /// appears only when non-empty. A row with neither set writes PANofTenant as null
                /// under default settings and no Aadhaar key. The either-or rule noted on the
                /// Aadhaar field is not enforced in this class.
                /// </summary>
                public class Tds3detailsJson
                {
                    /// <summary>
                    ///  PAN of tenant
                    /// </summary>
                    [JsonProperty("PANofTenant")]
                    public string PANofTenant { get; set; }

                    /// <summary>
                    ///  Mandatory if PAN is not filled
                    /// </summary>
                    [JsonProperty("AadhaarofTenant")]
                    public string AadhaarofTenant { get; set; }

                    /// <summary>
                    /// Drops the tenant's Aadhaar when it is null or "". It does not look at
                    /// PANofTenant, so both can be written together.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        // Whitespace-only text counts as present.
                        if (String.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    ///  Name of tenant
                    /// </summary>
                    [JsonProperty("NameOfTenant")]
                    public string NameOfTenant { get; set; }

                    /// <summary>
                    ///  Gross details of rent received that are compliant to this section
                    /// </summary>
                    [JsonProperty("GrsRcptToTaxDeduct")]
                    public long GrsRcptToTaxDeduct { get; set; }

                    /// <summary>
                    ///  Financial Year for which TDS was credited
                    /// </summary>
                    [JsonProperty("DeductedYr")]
                    public string DeductedYr { get; set; }

                    /// <summary>
                    ///  Section 194I(b) - TDS deducted
                    /// </summary>
                    [JsonProperty("TDSDeducted")]
                    public long TDSDeducted { get; set; }

                    /// <summary>
                    ///  Section 194I(b) - out of above, TDS claimed
                    /// </summary>
                    [JsonProperty("TDSClaimed")]
                    public long TDSClaimed { get; set; }
                }
            }

            /// <summary>
            /// Holds collection-at-source rows and their total. TotalSchTCS is stored as given, not
            /// summed from the TCS list.
            /// </summary>
            public class ScheduletcsJSon
            {
                /// <summary>
                ///  Total of Amounts in ScheduleTCS.TCS[].TotalTCS"
                /// </summary>
                [JsonProperty("TotalSchTCS")]
                public long TotalSchTCS { get; set; }

                /// <summary>
                /// List of TCSJson rows with no null handling; an empty list writes [].
                /// </summary>
                [JsonProperty("TCS")]
                public List<TCSJson> TCS { get; set; }

                /// <summary>
                /// One collection row. AmtTCSClaimedThisYear and TotalTCS are separate longs, and
                /// nothing here keeps the claimed amount within the total.
                /// </summary>
                public class TCSJson
                {
                    /// <summary>
                    ///  TAN of Employer/Deductor/Buyer/Collecter
                    /// </summary>
                    [JsonProperty("EmployerOrDeductorOrCollectDetl")]
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    ///  Amount Of Tax Collected
                    /// </summary>
                    [JsonProperty("AmtTaxCollected")]
                    public long AmtTaxCollected { get; set; }

                    /// <summary>
                    ///  Year during which tax was collected
                    /// </summary>
                    [JsonProperty("CollectedYr")]
                    public string CollectedYr { get; set; }

                    /// <summary>
                    ///  Total TCS
                    /// </summary>
                    [JsonProperty("TotalTCS")]
                    public long TotalTCS { get; set; }

                    /// <summary>
                    ///  Of the amount in column (4), the amount of TCS which is being claimed for this year.
                    /// </summary>
                    [JsonProperty("AmtTCSClaimedThisYear")]
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }

            /// <summary>
            /// Holds the self-paid tax rows and their total. The section is dropped at the parent
            /// when null.
            /// </summary>
            public class TaxpaymentsJSon
            {
                /// <summary>
                /// List of payment rows. It carries no NullValueHandling, so a present section with
                /// a null list writes null.
                /// </summary>
                [JsonProperty("TaxPayment")]
                public List<TaxpaymentJson> TaxPayment { get; set; }

                /// <summary>
                /// Stored total, not computed from the rows' Amt values.
                /// </summary>
                [JsonProperty("TotalTaxPayments")]
                public long TotalTaxPayments { get; set; }

                /// <summary>
                /// One challan row. Only PaymentType is optional. BSRCode and DateDep are strings
                /// written as set, while SrlNoOfChaln and Amt are longs written as 0 when unset.
                /// </summary>
                public class TaxpaymentJson
                {
                    /// <summary>
                    /// Free-text payment type. Its presence is gated by the method just below.
                    /// </summary>
                    [JsonProperty("PaymentType")]
                    public string PaymentType { get; set; }

                    /// <summary>
                    /// Drops PaymentType when it is null or ""; any other text is written
                    /// unchanged.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        // The same empty test as elsewhere: whitespace passes.
                        if (String.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;

                    }

                    /// <summary>
                    ///  Bar Code of the Bank branch collecting the tax[Default is 000000, if payment of tax is beyond May of the relevant AY]
                    /// </summary>
                    [JsonProperty("BSRCode")]
                    public string BSRCode { get; set; }

                    /// <summary>
                    ///  Date of challan deposit
                    /// </summary>
                    [JsonProperty("DateDep")]
                    public string DateDep { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments_CD.ITTaxPayments.srlNoOfChaln]
                    /// </summary>
                    [JsonProperty("SrlNoOfChaln")]
                    public long SrlNoOfChaln { get; set; }

                    /// <summary>
                    ///  [BriteRexapp21.ITR.ITR1.ScheduleIT.PartBTI.ITTaxPayments.Amt]
                    /// </summary>
                    [JsonProperty("Amt")]
                    public long Amt { get; set; }


                }
            }

            /// <summary>
            /// The declaration block. Declaration, Capacity and Place have no null handling, so
            /// each is written as null under default settings when unset.
            /// </summary>
            public class VerificationJSon
            {
                /// <summary>
                ///  Verification Detail
                /// </summary>
                [JsonProperty("Declaration")]
                public DeclarationJson Declaration { get; set; }

                /// <summary>
                /// Free string with no restriction on its values.
                /// </summary>
                [JsonProperty("Capacity")]
                public string Capacity { get; set; }

                /// <summary>
                /// Free text written as set.
                /// </summary>
                [JsonProperty("Place")]
                public string Place { get; set; }

                /// <summary>
                /// Identity of the person signing. Its PAN field is a separate copy from the PAN in
                /// PersonalInfo and is not checked against it.
                /// </summary>
                public class DeclarationJson
                {
                    /// <summary>
                    /// Plain string, written even when empty.
                    /// </summary>
                    [JsonProperty("AssesseeVerName")]
                    public string AssesseeVerName { get; set; }
                    /// <summary>
                    /// No ShouldSerialize method, so it is written even when left null.
                    /// </summary>
                    [JsonProperty("FatherName")]
                    public string FatherName { get; set; }
                    /// <summary>
                    /// Stored apart from PersonalInfo.PAN; nothing here compares the two.
                    /// </summary>
                    [JsonProperty("AssesseeVerPAN")]
                    public string AssesseeVerPAN { get; set; }
                }
            }

            /// <summary>
            /// Dropped from ITR1 when null. When it is present, the two strings are written as set,
            /// and ReImbFrmGov, being a long, is written as 0 if unset.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                /// <summary>
                ///  Identification Number of the Tax Return Preparer as received from Intermediary's Web Portal
                /// </summary>
                [JsonProperty("IdentificationNoOfTRP")]
                public string IdentificationNoOfTRP { get; set; }

                /// <summary>
                ///  Name of the Tax Preparer as received from Intermediary's Web Portal
                /// </summary>
                [JsonProperty("NameOfTRP")]
                public string NameOfTRP { get; set; }

                /// <summary>
                ///  Amount of fee paid to Tax Professional for E-Return Filing
                /// </summary>
                [JsonProperty("ReImbFrmGov")]
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Shared address shape for donees in Schedule80G and Schedule80GGA. It is narrower
            /// than AddressJon: free-form text, city, state and PIN only.
            /// </summary>
            public class AddressdetailJson
            {
                /// <summary>
                /// A single free-form line, written without any check.
                /// </summary>
                [JsonProperty("AddrDetail")]
                public string AddrDetail { get; set; }

                /// <summary>
                /// No ShouldSerialize method, so it is written even when null.
                /// </summary>
                [JsonProperty("CityOrTownOrDistrict")]
                public string CityOrTownOrDistrict { get; set; }

                /// <summary>
                /// String code with no validation.
                /// </summary>
                [JsonProperty("StateCode")]
                public string StateCode { get; set; }

                /// <summary>
                /// Declared as long here but as int in AddressJon. Assigning this value to that one
                /// needs an explicit conversion, and an unset value writes 0.
                /// </summary>
                [JsonProperty("PinCode")]
                public long PinCode { get; set; }
            }

            /// <summary>
            /// TAN of Employer/Deductor/Buyer/Collecter 
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                /// <summary>
                ///  TAN
                /// </summary>
                [JsonProperty("TAN")]
                public string TAN { get; set; }

                /// <summary>
                ///  EmployerOrDeductorOrCollecterName
                /// </summary>
                [JsonProperty("EmployerOrDeductorOrCollecterName")]
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
