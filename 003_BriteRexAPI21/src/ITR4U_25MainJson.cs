/*
 * Models a tax-return JSON document as nested plain classes that Newtonsoft.Json writes and reads
 * by reflection: ITR4U_25MainJson holds ITR, ITR holds ITR4, and ITR4 holds every section object.
 * The classes carry no logic of their own except output control. Properties marked
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drop out of the output when null.
 * Each public bool ShouldSerializeX() method is found by name by the default contract resolver and
 * asked, per instance at write time, whether property X is emitted. Callers fill the graph or
 * deserialize it from JSON, then serialize the root; these rules act only on output, so reading
 * JSON is unaffected by them. Amounts are mostly long, and a few are int, so an unset amount is
 * written as 0 rather than left out, unless a guard method removes it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the graph; a caller builds or deserializes an instance and serializes it, giving a
    /// document whose only top-level key is ITR. Every other type is nested inside this class, so
    /// code outside it must spell the full nesting path, for example
    /// ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.
    /// </summary>
    public class ITR4U_25MainJson
    {
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the ITR4 object and declares most of the section types that ITR4Json uses as
        /// property types. PartA_139_8AJson and PartB_ATIJson are the exceptions: they are nested
        /// one level deeper, inside ITR4Json itself.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }

            /// <summary>
            /// Container for all sections. CreationInfo, Form_ITR4, PersonalInfo, FilingStatus,
            /// IncomeDeductions, TaxComputation, TaxPaid, Refund, PartB_ATI, Verification and
            /// ScheduleBP carry no null rule, so under default settings a null one is written as
            /// JSON null. The attributed sections disappear when null, so leaving a schedule unset
            /// omits it, whereas assigning an empty object writes that object with its default
            /// values.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier can't, so this attribute
                /// maps the property to PartB-ATI for both reading and writing. Removing the
                /// attribute would change the key to PartB_ATI. The attribute sets only a name, so
                /// a null PartB_ATI is still written as null under default settings.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJSon Schedule80D { get; set; }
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
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG112AJson LTCG112A { get; set; }
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                public SchedulebpJson ScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }

                /// <summary>
                /// Written only when set, through the Ignore rule on the ITR4Json property. PAN,
                /// Name, AssessmentYear, PreviouslyFiledForThisAY, LaidOutIn_139_8A,
                /// ITRFormUpdatingInc and UpdatedReturnDuringPeriod have no guard and are written
                /// even when null. The Aadhaar fields and PreviouslyFiledForThisAY_139_8A drop out
                /// when null or empty, and the three sub-objects drop out when null.
                /// </summary>
                public class PartA_139_8AJson
                {
                    public string PAN { get; set; }
                    public string Name { get; set; }
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by naming convention before writing
                    /// AadhaarCardNo; returning false for null or "" removes the key entirely
                    /// instead of writing an empty value. The method has no effect when
                    /// deserializing, so a document without the key just leaves the property null.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                    public string AssessmentYear { get; set; }
                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// Guards PreviouslyFiledForThisAY_139_8A, the property declared just below it,
                    /// not PreviouslyFiledForThisAY above it. The convention matches the
                    /// method-name suffix to a property name, so where the method sits doesn't
                    /// matter. PreviouslyFiledForThisAY itself has no guard and is written even
                    /// when null.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false; else return true;
                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }
                    /// <summary>
                    /// Dropped when null by the Ignore rule on the property above. Once the object
                    /// exists, only ITRForm can drop out; AcknowledgementNo and OrigRetFiledDate
                    /// are always written, as null when unset.
                    /// </summary>
                    public class Applicable_139_8AJson
                    {
                        public string ITRForm { get; set; }
                        public bool ShouldSerializeITRForm()
                        {
                            if (string.IsNullOrEmpty(ITRForm)) return false; else return true;
                        }
                        public string AcknowledgementNo { get; set; }
                        public string OrigRetFiledDate { get; set; }

                    }
                    public string LaidOutIn_139_8A { get; set; }
                    public string ITRFormUpdatingInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    /// <summary>
                    /// ReasonsForUpdatingIncDtls has no null rule, so a null list is written as
                    /// JSON null, and an empty list is written as []. DateofNotice and DIN each
                    /// drop out when null or empty, independently of each other.
                    /// </summary>
                    public class UpdatingIncJson
                    {
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                        /// <summary>
                        /// Each list entry wraps a single string, so every reason serializes as an
                        /// object with one ReasonsForUpdatingIncome key rather than as a bare
                        /// string in the array.
                        /// </summary>
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                        public string DateofNotice { get; set; }
                        public bool ShouldSerializeDateofNotice()
                        {
                            if (string.IsNullOrEmpty(DateofNotice)) return false; else return true;
                        }
                        public string DIN { get; set; }
                        public bool ShouldSerializeDIN()
                        {
                            if (string.IsNullOrEmpty(DIN)) return false; else return true;
                        }
                    }
                    public string UpdatedReturnDuringPeriod { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                    /// <summary>
                    /// Nested three deep: RetrntoRedCarriedFL, then UDYear, then the
                    /// UnabsorbedDepreciationYearDtls list. UDYear and the list each vanish when
                    /// null, while UnabsorbedDepreciation is always written. An empty list, as
                    /// opposed to a null one, is still written as [].
                    /// </summary>
                    public class RetrntoRedCarriedFLJson
                    {
                        public string UnabsorbedDepreciation { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UDYearJson UDYear { get; set; }
                        public class UDYearJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                            /// <summary>
                            /// Per-year entry. ReturnFiledEffectFlg drops out when null or empty,
                            /// while UnabsorbedDepreciationYear and ReturnType are always present,
                            /// as null if unset.
                            /// </summary>
                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public string UnabsorbedDepreciationYear { get; set; }
                                public string ReturnFiledEffectFlg { get; set; }
                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false; else return true;
                                }
                                public string ReturnType { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// Almost every field is a long, so each is written even at 0; no ShouldSerialize
                /// method guards them, and only ScheduleIT1 and ScheduleIT2 can drop out, when
                /// null. No field here is computed from another: totals such as TotRefund,
                /// NetPayable or AggrLiabilityRefund hold exactly what the caller assigns.
                /// </summary>
                public class PartB_ATIJson
                {
                    public HeadOfIncJson HeadOfInc { get; set; }
                    /// <summary>
                    /// Total is a stored value, not summed from the five heads. A caller setting
                    /// Salaries 500000 and IncomeFromOS 20000 gets Total written as 0 unless it
                    /// also sets 520000 itself.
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
                    /// ScheduleIT1Json and ScheduleIT2Json have the same shape, but their wrapper
                    /// properties are named TaxPayment1 and TaxPayment2 and so produce different
                    /// JSON keys. Both reuse ITTaxPaymentsJson for entries, and each Total is
                    /// stored as given rather than summed from the entries' Amt.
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

                    public long ReleifUS89 { get; set; }

                    /// <summary>
                    /// Declared inside PartB_ATIJson and shared by both ScheduleIT1 and
                    /// ScheduleIT2. Unlike ScheduleitJson.TaxpaymentsJSon, it has a slno field and
                    /// no PaymentType. slno is whatever the caller assigns; nothing here numbers
                    /// the entries, so duplicates or gaps pass through unchanged.
                    /// </summary>
                    public class ITTaxPaymentsJson
                    {
                        public long slno { get; set; }
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                    }
                }


            }

            /// <summary>
            /// IntermediaryCity starts as "Delhi" for every new instance and is written with that
            /// value unless overwritten. When deserializing, a document lacking the key keeps
            /// "Delhi", while an explicit null in the JSON replaces it with null. The other fields
            /// start null and are written as null if left unset.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; } = "Delhi";
                public string Digest { get; set; }
            }

            /// <summary>
            /// FormVer and SchemaVer start at "Ver1.0" through their initializers, so they are
            /// written with that value even if the caller never touches them. FormName,
            /// AssessmentYear and Description have no default and are written as null when left
            /// unset.
            /// </summary>
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
            }

            /// <summary>
            /// PAN, DOB, EmployerCategory and Status have no guard and are always written.
            /// AadhaarCardNo drops out when null or empty, the same rule as its namesake in
            /// PartA_139_8AJson. AssesseeName and Address have no null rule, so a missing one is
            /// written as null.
            /// </summary>
            public class PersonalInfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                /// <summary>
                /// FirstName and MiddleName disappear from the output when null or empty.
                /// SurNameOrOrgName has no guard, so a name with only a surname serializes as a
                /// one-key object.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName)) return false; else return true;
                    }
                    public string MiddleName { get; set; }

                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName)) return false; else return true;
                    }
                    public string SurNameOrOrgName { get; set; }
                }
                public AddressJSON Address { get; set; }
                /// <summary>
                /// ResidenceNo, ResidenceName, RoadOrStreet and LocalityOrArea use a two-step
                /// guard. CityOrTownOrDistrict, StateCode, CountryCodeMobile, MobileNo and
                /// EmailAddress are always written, even when null or 0. CountryCode, PinCode,
                /// ZipCode, Phone, the secondary mobile fields and EmailAddressSec drop out when
                /// empty, zero or null.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceNo()
                    {
                        // Written only when the value is non-empty and Shared.IsValidText also
                        // returns true. A non-empty line that the check rejects is left out of the
                        // JSON; this method just returns false and raises nothing, so a rejected
                        // line disappears from the output. ResidenceName, RoadOrStreet and
                        // LocalityOrArea repeat this pattern.
                        if (string.IsNullOrEmpty(ResidenceNo)) return false; else if (Shared.IsValidText(ResidenceNo)) return true; else return false;
                    }
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName)) return false; else if (Shared.IsValidText(ResidenceName)) return true; else return false;
                    }
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet)) return false; else if (Shared.IsValidText(RoadOrStreet)) return true; else return false;
                    }
                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (string.IsNullOrEmpty(LocalityOrArea)) return false; else if (Shared.IsValidText(LocalityOrArea)) return true; else return false;
                    }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public bool ShouldSerializeCountryCode()
                    {
                        if (string.IsNullOrEmpty(CountryCode)) return false; else return true;
                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// 0 is the default of a long, so a PinCode of 0 is omitted, while any non-zero
                    /// number is written. PinCode and ZipCode are guarded separately, so both keys
                    /// appear if both are set.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false; else return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    /// <summary>
                    /// The Phone object is written only when not null, through the attribute above.
                    /// Inside it, STDcode has no guard and is written even at 0.
                    /// </summary>
                    public class PhoneJson
                    {
                        public long STDcode { get; set; }
                        public string PhoneNo { get; set; }
                        /// <summary>
                        /// Only the exact empty string is caught here. A null PhoneNo passes this
                        /// check and, under default settings, is written as JSON null, unlike the
                        /// string.IsNullOrEmpty guards used elsewhere in the file.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "") return false; else return true;
                        }
                    }
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public long CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// The secondary country code and number are each dropped at 0, independently.
                    /// Setting MobileNoSec but leaving CountryCodeMobileNoSec at 0 writes only
                    /// MobileNoSec. The primary pair above has no guard and is written even at 0.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec()
                    {
                        if (CountryCodeMobileNoSec == 0) return false; else return true;
                    }
                    public long MobileNoSec { get; set; }
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0) return false; else return true;
                    }
                    public string EmailAddress { get; set; }
                    /// <summary>
                    /// This property has both the Ignore attribute and a ShouldSerialize method.
                    /// The attribute alone would still write "", while the method removes null and
                    /// "" alike. EmailAddress above has neither, so it is written as null when
                    /// unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (string.IsNullOrEmpty(EmailAddressSec)) return false; else return true;
                    }
                }
                public string PAN { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string Status { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                }

            }

            /// <summary>
            /// Holds the densest cross-field output rules in the file: whether several keys appear
            /// depends on SeventhProvisio139 and on companion flags. Those values are compared with
            /// case-sensitive string equality, so "y" and "Y" differ. ReturnFileSec is always
            /// written, 0 included.
            /// </summary>
            public class FilingstatusJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                public long ReturnFileSec { get; set; }
                /// <summary>
                /// Each regime field below is guarded only on its own value. Nothing here checks
                /// that just one of Yes_ContOptOutNewTaxReg, No_OptOutNewTaxReg and
                /// NA_OptOutNewTaxReg is set, so setting two of them writes both.
                /// </summary>
                public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
                public bool ShouldSerializeOptOutNewTaxRegime_Form10IEA_AY24_25()
                {
                    if (string.IsNullOrEmpty(OptOutNewTaxRegime_Form10IEA_AY24_25)) return false; else return true;
                }
                /// <summary>
                /// The attribute and the ShouldSerialize method overlap: the method already drops
                /// null and additionally drops "". The acknowledgement-number longs that follow are
                /// dropped only at 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10IEADate_AY24_25 { get; set; }
                public bool ShouldSerializeForm10IEADate_AY24_25()
                {
                    if (string.IsNullOrEmpty(Form10IEADate_AY24_25)) return false; else return true;
                }
                public long Form10IEAAckNo_AY24_25 { get; set; }
                public bool ShouldSerializeForm10IEAAckNo_AY24_25()
                {
                    if (Form10IEAAckNo_AY24_25 == 0) return false; else return true;
                }
                public string Yes_ContOptOutNewTaxReg { get; set; }
                public bool ShouldSerializeYes_ContOptOutNewTaxReg()
                {
                    if (string.IsNullOrEmpty(Yes_ContOptOutNewTaxReg)) return false; else return true;
                }
                public string No_OptOutNewTaxReg { get; set; }
                public bool ShouldSerializeNo_OptOutNewTaxReg()
                {
                    if (string.IsNullOrEmpty(No_OptOutNewTaxReg)) return false; else return true;
                }
                public string NA_OptOutNewTaxReg { get; set; }
                public bool ShouldSerializeNA_OptOutNewTaxReg()
                {
                    if (string.IsNullOrEmpty(NA_OptOutNewTaxReg)) return false; else return true;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10IEADate { get; set; }
                public bool ShouldSerializeForm10IEADate()
                {
                    if (string.IsNullOrEmpty(Form10IEADate)) return false; else return true;
                }
                public long Form10IEAAckNo { get; set; }
                public bool ShouldSerializeForm10IEAAckNo()
                {
                    if (Form10IEAAckNo == 0) return false; else return true;
                }

                /// <summary>
                /// Acts as the switch for the seven guarded flags and amounts below: when it is
                /// exactly "N", all seven are left out. Any other value, including null, "n" or
                /// "Y", lets them through, so a caller that never sets the switch gets the three
                /// flags and clauseiv7provisio139i written, as null if unset. The switch itself has
                /// no guard.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// The guard reads SeventhProvisio139, not this property's own value, so whenever
                /// the switch isn't "N" this flag is written, even when null.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false; else return true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Three-step rule: if the switch is "N" the amount is omitted; otherwise it is
                /// written when above 0, or when DepAmtAggAmtExcd1CrPrYrFlg is "Y" even at 0.
                /// Examples: switch "Y", amount 0, flag "N" gives omitted; switch "Y", amount 0,
                /// flag "Y" gives 0 written; switch null, amount 250000, flag null gives written. A
                /// negative amount with a flag other than "Y" is omitted.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N") return false; else if (AmtSeventhProvisio139i > 0) return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true; 
                    else return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N") return false; else return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }

                /// <summary>
                /// Unlike the 139i amount, the amount itself is never checked here. With the switch
                /// not "N", it is written exactly when IncrExpAggAmt2LkTrvFrgnCntryFlg is "Y": flag
                /// "Y" with amount 0 writes 0, while flag "N" with amount 300000 drops the amount.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true; else return false;
                }

                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }

                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false; else return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Same rule as the 139ii amount, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg. The
                /// comparison is exact, so a lowercase "y" does not switch the amount on.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true; else return false;
                }

                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// This flag is written unless the switch is "N". The details list below isn't tied
                /// to the switch: it is written whenever it is non-null, even when
                /// SeventhProvisio139 is "N".
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N") return false; else return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// Each entry pairs a nature string with a long amount; neither field has a guard,
                /// so both are always written.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// each drop out when null or empty, based only on their own values. The dates are
                /// plain strings, so no format is checked or converted here.
                /// </summary>
                public string ReceiptNo { get; set; }

                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo)) return false; else return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false; else return true;
                }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (string.IsNullOrEmpty(ItrFilingDueDate)) return false; else return true;
                }
                /// <summary>
                /// Only the Ignore attribute guards this flag, so "" is written but null isn't.
                /// AssesseeRep at the top of the class is dropped when null, independently of what
                /// this flag holds.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }

            }
            /// <summary>
            /// Used by FilingstatusJson.AssesseeRep. Only RepAadhaar can drop out, when null or
            /// empty; RepName, RepCapacity, RepAddress and RepPAN are always written, as null if
            /// unset.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true;
                }
            }
            /// <summary>
            /// Mixes salary, house-property and other-source income with the two deduction blocks.
            /// All long amounts are written even at 0, and none is derived from the others:
            /// NetSalary, IncomeFromSal, TotalIncomeOfHP, GrossTotIncome, GrossTotIncomeIncLTCG112A
            /// and TotalIncome are stored exactly as assigned.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// The list is dropped when null, but an empty list is still written as []. Entries
                /// pair a country code with an amount, and their sum is not checked against
                /// IncomeNotified89A.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }

                }
                public long IncomeNotifiedOther89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
                /// <summary>
                /// TotalAllwncExemptUs10 is stored, not summed. With entries of 20000 and 15000, it
                /// stays at whatever the caller sets, 0 by default, and nothing here makes it
                /// 35000.
                /// </summary>
                public class Allwncexemptus10Json
                {

                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is written only when SalNatureDesc is exactly "OTH",
                        /// whatever its own value. If SalNatureDesc is "OTH" and SalOthNatOfInc is
                        /// null, the key appears as null; with any other code, or null, it is
                        /// omitted even when filled. SalOthAmount has no guard.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH") return false; else return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                    public long TotalAllwncExemptUs10 { get; set; }

                }



                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when it has text, or when it is empty but GrossRentReceived or
                /// InterestPayable is non-zero. Example: TypeOfHP null, rent 0 and interest 150000
                /// writes the key as null, while all three empty or zero omits it. The other
                /// house-property amounts are written regardless, 0 included.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP)) return true;
                    else if (GrossRentReceived!=0 || InterestPayable!=0) return true;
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                /// <summary>
                /// The wrapper is dropped when null. Its list has no null rule, so an OthersInc
                /// object holding a null list writes the list as JSON null.
                /// </summary>
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                    /// <summary>
                    /// One other-source entry. NOT89A, DividendInc and NOT89AInc are each dropped
                    /// when null, so only the sub-objects a caller fills appear; nothing here
                    /// checks them against OthSrcNatureDesc.
                    /// </summary>
                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }

                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Same "OTH" switch as SalOthNatOfInc: written only when OthSrcNatureDesc
                        /// is exactly "OTH", regardless of its own content.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH") return false; else return true;
                        }
                        public long OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five long buckets. All five are written whenever DateRange is
                            /// non-null, 0 included, and their sum is not checked against
                            /// OthSrcOthAmount.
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
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Has the same five keys as the dividend DaterangeJSon, but it is a
                            /// separate class with int fields, so each bucket holds at most
                            /// 2,147,483,647. The two nested classes share a name but not a type,
                            /// so one can't be assigned to the other without copying field by
                            /// field.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public int Upto15Of6 { get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public int Up16Of12To15Of3 { get; set; }
                                public int Up16Of3To31Of3 { get; set; }
                            }

                        }


                    }

                }

                public long DeductionUs57iia { get; set; }
               
                /// <summary>
                /// Declared int while the neighbouring amounts are long, so its range stops at
                /// 2,147,483,647.
                /// </summary>
                public int Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                public long GrossTotIncomeIncLTCG112A { get; set; }

                /// <summary>
                /// Has the same section amounts as DeductUndChapVIA below, plus PRANNum,
                /// Section80DDBUsrType, NameOfSpecDisease80DDB and Form10BAAckNum, which
                /// DeductUndChapVIA lacks. The two blocks are filled independently, and nothing
                /// here copies one into the other or caps one by the other. Neither block property
                /// has a null rule, so a null block is written as null.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public string PRANNum { get; set; }
                    /// <summary>
                    /// PRANNum, NameOfSpecDisease80DDB and Form10BAAckNum drop out when null or
                    /// empty. Section80DDBUsrType has only the attribute, so it drops out only when
                    /// null and is written when "".
                    /// </summary>
                    public bool ShouldSerializePRANNum()
                    {
                        if (string.IsNullOrEmpty(PRANNum)) return false; else return true;
                    }
                    public long Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public string NameOfSpecDisease80DDB { get; set; }
                    public bool ShouldSerializeNameOfSpecDisease80DDB()
                    {
                        if (string.IsNullOrEmpty(NameOfSpecDisease80DDB)) return false; else return true;
                    }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public string Form10BAAckNum { get; set; }
                    public bool ShouldSerializeForm10BAAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10BAAckNum)) return false; else return true;
                    }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Stored, not summed: with Section80C at 150000, Section80D at 25000 and every
                    /// other amount at 0, this still writes 0 until the caller sets 175000.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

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
                public long TotalIncome { get; set; }
            }
            /// <summary>
            /// Every amount is a stored long, written even at 0. Nothing here derives
            /// GrossTaxLiability, NetTaxLiability or TotTaxPlusIntrstPay from the other fields.
            /// IntrstPay has no null rule, so a null one is written as null.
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
            /// TotalTaxesPaid is stored, not summed from AdvanceTax, TDS, TCS and
            /// SelfAssessmentTax, and BalTaxPayable is likewise stored as assigned.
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
            /// BankAccountDtls and its AddtnlBankDetails list have no null rule, so null writes
            /// null. In each bank entry only AccountType can drop out. UseForRefund is a plain
            /// string, and nothing checks how many entries mark it.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                        public bool ShouldSerializeAccountType()
                        {
                            if (string.IsNullOrEmpty(AccountType)) return false; else return true;
                        }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// Four donation categories, each dropped when null and each with its own differently
            /// named totals, all sharing DoneewithpanJson for their donee entries. The four
            /// schedule-wide totals at the end are always written and are not summed from the
            /// categories.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                /// Shared by all four categories. No field here is guarded, so ArnNbr and
                /// AddressDetail are written as null when unset. DonationAmt is not derived from
                /// DonationAmtCash plus DonationAmtOtherMode.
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
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }
            /// <summary>
            /// The details list is dropped when null, while the four totals are always written as
            /// stored. In each entry, DonationDate, TransactionRefNum and IFSCCode are plain
            /// strings with no guard or format check.
            /// </summary>
            public class Schedule80GGCJson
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
            /// NatureOfDisability has only the Ignore attribute, so "" is still written.
            /// TypeOfDisability adds a ShouldSerialize method, so "" is dropped too. The dependent
            /// and form fields each drop out on null or empty independently, and DeductionAmount is
            /// always written.
            /// </summary>
            public class Schedule80DDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability)) return false; else return true;
                }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType)) return false; else return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan)) return false; else return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar)) return false; else return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false; else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false; else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false; else return true;
                }
            }
            /// <summary>
            /// Same layout as Schedule80DDJson without the dependent fields. Here TypeOfDisability
            /// has no attribute, but its ShouldSerialize method already drops both null and "".
            /// </summary>
            public class Schedule80UJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability)) return false; else return true;
                }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false; else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false; else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false; else return true;
                }
            }
            /// <summary>
            /// The 80E, 80EE, 80EEA, 80EEB and Us24B schedules share one entry layout, but each
            /// declares its own entry class whose interest field is named after the schedule, so
            /// entries can't move between lists without copying. In each schedule the list drops
            /// out when null, DateofLoan drops out when empty, and the total is stored rather than
            /// summed.
            /// </summary>
            public class Schedule80EJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                public long TotalInterest80E { get; set; }
                public class Schedule80EDtlsJson
                {

                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }

            }
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                public long TotalInterest80EE { get; set; }
                public class Schedule80EEDtlsJson
                {

                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }

            }
            /// <summary>
            /// Adds PropStmpDtyVal at schedule level; it has no guard and is always written, 0
            /// included.
            /// </summary>
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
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
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
            }
            /// <summary>
            /// Adds VehicleRegNo to each entry, written even when null.
            /// </summary>
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public long TotalInterest80EEB { get; set; }
                public class Schedule80EEBDtlsJson
                {

                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }

            }
            /// <summary>
            /// TotalAmt is stored, not summed from the entries' Amount values, and neither entry
            /// field is guarded.
            /// </summary>
            public class Schedule80CJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public long TotalAmt { get; set; }
                public class Schedule80CDtlsJson
                {

                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
            }
            public class ScheduleUs24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUs24BDtlsJson> ScheduleUs24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }

                public class ScheduleUs24BDtlsJson
                {

                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }

            }
            /// <summary>
            /// Only Placeofwork can drop out, when null. The eight amounts are stored as given, so
            /// EligbleExmpAllwncUs13A is not worked out here from ActlHRARecv, ActlRentPaid10Per or
            /// Sal40Or50Per.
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
            /// Used by DoneewithpanJson.AddressDetail. Unlike PersonalInfoJson.AddressJSON, nothing
            /// here is guarded, so a PinCode of 0 is written and null strings appear as null.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Sec80DSelfFamSrCtznHealth has no null rule and holds four parallel groups: SelfFam,
            /// SelfFamSrCtzn, Parents and ParentsSrCtzn. Each group has its own details class, each
            /// dropped when null, and all four wrap the shared Sch80DInsDtlsJson list plus a stored
            /// TotalPayments.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJSon
                {
                    /// <summary>
                    /// The flag strings don't affect output: the ordinary and the senior-citizen
                    /// amounts are always written, 0 included, whatever SeniorCitizenFlag or
                    /// ParentsSeniorCitizenFlag hold.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                    public class Sec80DSelfFamHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public class Sec80DSelfFamSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }

                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public class Sec80DParentsHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public class Sec80DParentsSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Stored, not computed from the four groups above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
                public class Sch80DInsDtlsJson
                {
                    public string InsurerName { get; set; }
                    public string PolicyNo { get; set; }
                    public long HealthInsAmt { get; set; }
                }
            }
            /// <summary>
            /// Unlike the salary and other-source entries, OthNatOfInc here is guarded on its own
            /// emptiness, not on NatureDesc being "OTH". OthersTotalTaxExe is stored, not summed
            /// from the entries.
            /// </summary>
            public class TaxexmpintincdtlsJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                        }
                        public long OthAmount { get; set; }

                    }
                    public long OthersTotalTaxExe { get; set; }
                }
            }
            /// <summary>
            /// Three unguarded longs, always written. LongCap112A is not computed here from
            /// TotSaleCnsdrn or TotCstAcqisn.
            /// </summary>
            public class LTCG112AJson
            {
                public long TotSaleCnsdrn { get; set; }
                public long TotCstAcqisn { get; set; }
                public long LongCap112A { get; set; }
            }
            /// <summary>
            /// No field is guarded, so a missing Declaration is written as null, and Capacity and
            /// Place are written as null when unset.
            /// </summary>
            public class VerificationJson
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
            /// The whole object is dropped when null on ITR4Json. Once present, all three fields
            /// are written, with ReImbFrmGov as 0 if unset.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Three parallel groups keyed 44AD, 44ADA and 44AE. The nature-of-business lists are
            /// dropped when null, but PersumptiveInc44AD, PersumptiveInc44ADA, PersumptiveInc44AE
            /// and FinanclPartclrOfBusiness have no null rule and are written as null if unset. No
            /// totals are derived: TotPersumptiveInc44AD holds only what the caller sets, whatever
            /// PersumptiveInc44AD6Per and PersumptiveInc44AD8Per contain.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }
                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// One entry per vehicle. PresumptiveIncome is stored, and nothing here sums the
                /// entries into TotPersumInc44AE. OwnedLeasedHiredFlag is a plain string whose
                /// value is not checked.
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
                /// <summary>
                /// The list is dropped when null, but TotalTurnoverGrsRcptGSTIN is always written
                /// and is not summed from the entries' AmtTurnGrossRcptGSTIN.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
                public long TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
                /// <summary>
                /// TotCapLiabilities and TotalAssets are stored values. Nothing here checks that
                /// they equal the sums of their lines, or that they equal each other.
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
            /// Written only when non-null on ITR4Json. Inside it, the TaxPayment list has no null
            /// rule, PaymentType is the only entry field that can drop out, and TotalTaxPayments is
            /// stored rather than summed.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public class TaxpaymentsJSon
                {
                    public string PaymentType { get; set; }
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) return false; else return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long TotalTaxPayments { get; set; }
            }

            public class ScheduletcsJson
            {
                /// <summary>
                /// Amtfrom26AS, TotalTCS and AmtTCSClaimedThisYear are independent stored values,
                /// and TotalSchTCS is not summed from the entries. A null
                /// EmployerOrDeductorOrCollectDetl is written as null.
                /// </summary>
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
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                /// <summary>
                /// DeductedYr, BroughtFwdTDSAmt and TDSSection drop out when empty or 0.
                /// TDSDeducted, TDSClaimed, GrossAmount and TDSCreditCarriedFwd are always written,
                /// and TDSCreditCarriedFwd is not derived from them. Example: BroughtFwdTDSAmt 0
                /// with TDSDeducted 12000 writes only TDSDeducted of the two.
                /// </summary>
                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr)) return false; else return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0) return false; else return true;
                    }
                    public long TDSDeducted { get; set; }
                    public string TDSSection { get; set; }
                    public bool ShouldSerializeTDSSection()
                    {
                        if (string.IsNullOrEmpty(TDSSection)) return false; else return true;
                    }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDSonOthThanSals { get; set; }
            }
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                /// <summary>
                /// Same amount and guard layout as TDSonOthThanSalDtlsJson, with PANofTenant,
                /// always written, and AadhaarofTenant, dropped when empty, in place of
                /// TANOfDeductor. The two entry classes are separate types, so one can't be
                /// assigned to the other.
                /// </summary>
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
                    }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr)) return false; else return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0) return false; else return true;
                    }
                    public long TDSDeducted { get; set; }
                    public string TDSSection { get; set; }
                    public bool ShouldSerializeTDSSection()
                    {
                        if (string.IsNullOrEmpty(TDSSection)) return false; else return true;
                    }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDS3Details { get; set; }
            }
            /// <summary>
            /// Shared by the TCS entries and the salary TDS entries. Neither field is guarded, so
            /// both are always written, as null when unset.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
