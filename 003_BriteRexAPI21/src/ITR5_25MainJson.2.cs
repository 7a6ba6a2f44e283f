/*
 * Defines the Newtonsoft.Json data model for the general-information part (PartA_GEN1Json,
 * PartA_GEN2Json) and the balance-sheet part (PARTA_BSJson) of an ITR5 return, as nested partial
 * classes whose public properties map one to one onto JSON keys. When an object is serialized, the
 * serializer walks from it down through its nested objects and lists, writing each property under
 * its C# name unless a JsonProperty attribute gives another key. Which keys appear is decided per
 * property by one of two rules. A public method named ShouldSerialize plus the property name is
 * found by Newtonsoft.Json and called before writing, and a false result drops the key;
 * NullValueHandling.Ignore drops a property only while it is null. Properties with neither rule
 * are always written, so under default settings unset strings and objects appear as null and unset
 * numbers as 0, while reading JSON is unaffected by these methods.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    #region ITR5 Main Section

    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region PART-A GENERAL

                public partial class PartA_GEN1Json
                {
                    public partial class FilingStatusJson
                    {
                        public partial class ReturnFileSecJson
                        {
                            /// <summary>
                            /// Newtonsoft.Json calls this before writing Form10IEADate and leaves
                            /// the key out when it returns false. Null and "" are both dropped,
                            /// while any other text, even a single space, is written. The method is
                            /// tied to the property only by its name, so renaming the property
                            /// without renaming the method turns the check off.
                            /// </summary>
                            public bool ShouldSerializeForm10IEADate()
                            {
                                if (string.IsNullOrEmpty(Form10IEADate))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Defaults to 0, which the method below treats as not supplied, so a
                            /// new object writes no acknowledgement number until one is assigned;
                            /// reading JSON without this key leaves it at 0 again.
                            /// </summary>
                            public long Form10IEAAckNo { get; set; }
                            public bool ShouldSerializeForm10IEAAckNo()
                            {
                                // A plain inequality test: only 0 is omitted, and any other value,
                                // including a negative one such as -5, is written.
                                if (this.Form10IEAAckNo!=0)
                                    return true;
                                else
                                    return false;
                            }
                            public string SetOptOutNewTaxReg { get; set; }
                            /// <summary>
                            /// Same rule as the date above: the key appears only for non-empty
                            /// text.
                            /// </summary>
                            public bool ShouldSerializeSetOptOutNewTaxReg()
                            {
                                if (string.IsNullOrEmpty(SetOptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public partial class AssesseeRepJson
                        {
                            /// <summary>
                            /// RepName, RepCapacity, RepAddress and RepPAN have no ShouldSerialize
                            /// method, so they are written on every serialization, as null when
                            /// unset; only RepAadhaar below can be left out.
                            /// </summary>
                            public string RepName { get; set; }
                            public string RepCapacity { get; set; }
                            public string RepAddress { get; set; }
                            public string RepPAN { get; set; }
                            public string RepAadhaar { get; set; }
                            public bool ShouldSerializeRepAadhaar()
                            {
                                if (string.IsNullOrEmpty(RepAadhaar))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public partial class PartnerInFirmJson
                        {
                            public partial class PartnerInFirmDtlsJson
                            {
                                /// <summary>
                                /// Neither field has a ShouldSerialize method, so every entry in
                                /// the list carries both keys, null when unset.
                                /// </summary>
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                            /// <summary>
                            /// No attribute or method guards this list, so an unset list is written
                            /// as null rather than omitted, and an empty list is written as [].
                            /// </summary>
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                        }

                        public partial class HeldUnlistedEqShrPrYrJson
                        {
                            public partial class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                /// <summary>
                                /// Each element of the list below describes one holding; the
                                /// identity fields NameOfCompany, CompanyType and PAN are each
                                /// dropped when null or empty, so an element can serialize with
                                /// none of them.
                                /// </summary>
                                public string NameOfCompany { get; set; }
                                public bool ShouldSerializeNameOfCompany()
                                {
                                    if (string.IsNullOrEmpty(NameOfCompany))
                                        return false;
                                    else
                                        return true;
                                }

                                public string CompanyType { get; set; }
                                public bool ShouldSerializeCompanyType()
                                {
                                    if (string.IsNullOrEmpty(CompanyType))
                                        return false;
                                    else
                                        return true;
                                }

                                public string PAN { get; set; }
                                public bool ShouldSerializePAN()
                                {
                                    if (string.IsNullOrEmpty(PAN))
                                        return false;
                                    else
                                        return true;
                                }


                                /// <summary>
                                /// The opening-balance pair has no ShouldSerialize method and is
                                /// always written, as 0 when not set, unlike the acquisition count
                                /// just below, which is dropped at 0.
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                /// <summary>
                                /// With a count of 0 the key is dropped, so a holding with no
                                /// shares acquired during the year writes no
                                /// ShrAcqDurYrNumberOfShares at all rather than 0.
                                /// </summary>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (this.ShrAcqDurYrNumberOfShares!=0)
                                        return true;
                                    else
                                        return false;
                                }

                                /// <summary>
                                /// Kept as text, so the serializer writes whatever string is
                                /// assigned without checking its format; null or "" drops the key.
                                /// </summary>
                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    else
                                        return true;
                                }

                                /// <summary>
                                /// The double price fields use the same != 0 test as the long
                                /// fields: 0.0 and -0.0 compare equal to 0 and are dropped, while
                                /// NaN compares unequal and would be written.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (this.FaceValuePerShare!=0)
                                        return true;
                                    else
                                        return false;
                                }


                                /// <summary>
                                /// Dropped at zero independently of the purchase price below, so an
                                /// element can carry either price, both or neither.
                                /// </summary>
                                public double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (this.IssuePricePerShare!=0)
                                        return true;
                                    else
                                        return false;
                                }

                                public double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (this.PurchasePricePerShare!=0)
                                        return true;
                                    else
                                        return false;
                                }



                                /// <summary>
                                /// The transfer count and its sale consideration are checked
                                /// separately; a count of 10 with a consideration of 0 writes
                                /// ShrTrnfNumberOfShares but no ShrTrnfSaleConsideration.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (this.ShrTrnfNumberOfShares!=0)
                                        return true;
                                    else
                                        return false;
                                }


                                public double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (this.ShrTrnfSaleConsideration!=0)
                                        return true;
                                    else
                                        return false;
                                }


                                /// <summary>
                                /// The closing-balance pair is always written. The count is long
                                /// but the cost is double, so Newtonsoft.Json writes a whole cost
                                /// such as 2500 as 2500.0, whereas OpngBalCostOfAcquisition above
                                /// would appear as 2500.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }

                            }
                            /// <summary>
                            /// Unguarded like PartnerInFirmDtls: null is written as null and an
                            /// empty list as [].
                            /// </summary>
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                        }

                        public partial class LEIDtlsJSon
                        {
                            /// <summary>
                            /// Both fields are optional, so an instance with both left empty
                            /// serializes as {} wherever it is written.
                            /// </summary>
                            public string LEINumber { get; set; }
                            public bool ShouldSerializeLEINumber()
                            {
                                if (string.IsNullOrEmpty(LEINumber))
                                    return false;
                                else
                                    return true;
                            }
                            public string ValidUptoDate { get; set; }
                            public bool ShouldSerializeValidUptoDate()
                            {
                                if (string.IsNullOrEmpty(ValidUptoDate))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// The string fields of this class hold their values as text; each one with a
                    /// ShouldSerialize method is dropped when null or empty, and an empty string
                    /// counts the same as no value.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public bool ShouldSerializeLiableSec44AAflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec44AAflg))
                            return false;
                        else
                            return true;
                    }
                    public string IncDclrdUs { get; set; }
                    public bool ShouldSerializeIncDclrdUs()
                    {
                        if (string.IsNullOrEmpty(IncDclrdUs))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Although named like an amount, this is a string, so it is written exactly as
                    /// assigned and "" is treated as absent.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        else
                            return true;
                    }
                    public string AgrOFAllAmtsRcvd { get; set; }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        else
                            return true;
                    }
                    public string AgrOFAllPayMade { get; set; }
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg has no ShouldSerialize method and no attribute, so unlike
                    /// its neighbours it is written even when null.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }
                    public string Cndnfor44AB { get; set; }
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (string.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        else
                            return true;
                    }

                    public partial class BiiDetailsJSon
                    {
                        /// <summary>
                        /// C# identifiers cannot start with a digit, so each property gets its JSON
                        /// key from JsonProperty, for example "44AD" for Us44AD; renaming the C#
                        /// property leaves the key unchanged. None of the four has a
                        /// ShouldSerialize method, so all four are written, as null when unset.
                        /// </summary>
                        [JsonProperty("44AD")]
                        public string Us44AD { get; set; }
                        [JsonProperty("44ADA")]
                        public string Us44ADA { get; set; }
                        [JsonProperty("44AE")]
                        public string Us44AE { get; set; }
                        [JsonProperty("44BB")]
                        public string Us44BB { get; set; }
                    }
                    
                    /// <summary>
                    /// NullValueHandling.Ignore drops the whole BiiDetails key while the reference
                    /// is null; once an instance is assigned it is written with all four keys even
                    /// if every one of them is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BiiDetailsJSon BiiDetails { get; set; }
                    public partial class AuditDetails92EJson
                    {
                        /// <summary>
                        /// DateOfAudit and AckNum92E are independently optional: an empty date and
                        /// a 0 acknowledgement give an AuditDetails92E object written as {}.
                        /// </summary>
                        public string DateOfAudit { get; set; }
                        public bool ShouldSerializeDateOfAudit()
                        {
                            if (string.IsNullOrEmpty(DateOfAudit))
                                return false;
                            else
                                return true;
                        }
                        public long AckNum92E { get; set; }
                        public bool ShouldSerializeAckNum92E()
                        {
                            if (this.AckNum92E!=0)
                                return true;
                            else
                                return false;
                        }
                    }
                    /// <summary>
                    /// Dropped only when null; unlike the ShouldSerialize checks, an empty string
                    /// still produces the key with the value "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }
                    public partial class AuditInfoJson
                    {
                        /// <summary>
                        /// AuditReportFurnishDate, AuditorName, AuditorMemNo, AudFrmName, AudFrmPAN
                        /// and AuditDate are always written; only the firm registration number,
                        /// firm Aadhaar, the 44AB acknowledgement number and UDIN can be left out.
                        /// </summary>
                        public string AuditReportFurnishDate { get; set; }
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if (string.IsNullOrEmpty(AudFrmRegNo))
                                return false;
                            else
                                return true;
                        }

                        public string AudFrmPAN { get; set; }
                        public string AudFrmAadhaar { get; set; }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (string.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            else
                                return true;
                        }

                        public string AuditDate { get; set; }
                        /// <summary>
                        /// Dropped at 0 like the other acknowledgement numbers in this file, so an
                        /// audit record without a number writes no AckNum44AB key.
                        /// </summary>
                        public long AckNum44AB { get; set; }
                        public bool ShouldSerializeAckNum44AB()
                        {
                            if (this.AckNum44AB!=0)
                                return true;
                            else
                                return false;
                        }

                        public string UDIN { get; set; }
                        public bool ShouldSerializeUDIN()
                        {
                            if (string.IsNullOrEmpty(UDIN))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// A null AuditInfo drops the key; an assigned but empty instance still writes
                    /// its six always-present fields as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    /// <summary>
                    /// Omitted when null or empty, independently of AuditDetails92E below, which is
                    /// dropped only when its reference is null.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }
                    public bool ShouldSerializeLiableSec92Eflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec92Eflg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Null drops the key; an assigned instance is written with whichever of its
                    /// two fields pass their own checks.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    /// <summary>
                    /// Both rules apply here: the attribute covers null and the ShouldSerialize
                    /// method covers null and "", so the key is written only for non-empty text.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AccountAuditFlag { get; set; }
                    public bool ShouldSerializeAccountAuditFlag()
                    {
                        if (string.IsNullOrEmpty(AccountAuditFlag))
                            return false;
                        else
                            return true;
                    }
                    public partial class AuditDetailsJson
                    {
                        /// <summary>
                        /// No field of this class has a ShouldSerialize method, so every element
                        /// writes all four keys, with AckNumOth as 0 when unset.
                        /// </summary>
                        public string AuditedSection { get; set; }
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                        public long AckNumOth { get; set; }
                    }
                    /// <summary>
                    /// Ignore applies to the list reference only: null omits the key, while an
                    /// empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    public partial class AuditReportDetailsJson
                    {
                        /// <summary>
                        /// AuditReportAct, AuditReportActOthers and OtherITActFlag are dropped when
                        /// null or empty; AuditReportSection and AuditReportDate are always
                        /// written.
                        /// </summary>
                        public string AuditReportAct { get; set; }
                        public bool ShouldSerializeAuditReportAct()
                        {
                            if (string.IsNullOrEmpty(AuditReportAct))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportActOthers { get; set; }
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(AuditReportActOthers))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public bool ShouldSerializeOtherITActFlag()
                        {
                            if (string.IsNullOrEmpty(OtherITActFlag))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportDate { get; set; }

                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                    /// <summary>
                    /// Omitted when null or empty; the matching details object PrevYrMemPart is
                    /// controlled separately by its own null check.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        else
                            return true;
                    }
                    public partial class PrevYrMemPartDtlsJson
                    {

                        /// <summary>
                        /// PartnerName, AdmRet and PAN are dropped when null or empty, while
                        /// AdmRetDate, SharePercentage and RemunerationpaidAmt are always written.
                        /// </summary>
                        public string PartnerName { get; set; }
                        public bool ShouldSerializePartnerName()
                        {
                            if (string.IsNullOrEmpty(PartnerName))
                                return false;
                            else
                                return true;
                        }
                        public string AdmRet { get; set; }
                        public bool ShouldSerializeAdmRet()
                        {
                            if (string.IsNullOrEmpty(AdmRet))
                                return false;
                            else
                                return true;
                        }

                        public string AdmRetDate { get; set; }
                        /// <summary>
                        /// A double, so a whole share such as 25 is written as 25.0, and 0 is
                        /// written rather than dropped because no ShouldSerialize method guards it.
                        /// </summary>
                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }

                        public long RemunerationpaidAmt { get; set; }
                    }
                    public partial class PrevYrMemPartTypeJson
                    {
                        /// <summary>
                        /// Wraps the list in an object, so the JSON has a PrevYrMemPart object
                        /// holding a PrevYrMemPartDtls array; the inner list has no null rule and
                        /// is written as null when unset.
                        /// </summary>
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// A null wrapper drops the key entirely, while a wrapper with a null list
                    /// writes an object containing PrevYrMemPartDtls set to null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartTypeJson PrevYrMemPart { get; set; }

                    public partial class PartnerOrMemberInfoJson
                    {
                        public partial class AddressDetailWithZipCodeJson
                        {
                            /// <summary>
                            /// AddrDetail, CityOrTownOrDistrict, StateCode and CountryCode are
                            /// always written, while PinCode is dropped at 0 and ZipCode when
                            /// empty, so an address can carry either code, both or neither.
                            /// </summary>
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            public bool ShouldSerializePinCode()
                            {
                                if (this.PinCode!=0)
                                    return true;
                                else
                                    return false;
                            }

                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }



                        /// <summary>
                        /// Omitted when null or empty; the percentage below is written whatever
                        /// this flag holds.
                        /// </summary>
                        public string PartnerForeignCompFlg { get; set; }
                        public bool ShouldSerializePartnerForeignCompFlg()
                        {
                            if (string.IsNullOrEmpty(PartnerForeignCompFlg))
                                return false;
                            else
                                return true;
                        }


                        /// <summary>
                        /// PercentageOfShareForeignComp and TotIncFrmMemberOfAop have no
                        /// ShouldSerialize method, so they are written as 0 and null when unset.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }


                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// An unset address is written as null, since nothing on this property
                        /// drops it.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }
                        /// <summary>
                        /// The identity fields PAN, AadhaarCardNo, AadhaarEnrolmentId and
                        /// LLPIdentificationNo are each dropped when null or empty, so an entry may
                        /// carry any mix of them.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarCardNo { get; set; }
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (string.IsNullOrEmpty(AadhaarCardNo))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarEnrolmentId { get; set; }
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                                return false;
                            else
                                return true;
                        }
                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (string.IsNullOrEmpty(LLPIdentificationNo))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Omitted when null or empty, like the identity fields above.
                        /// </summary>
                        public string Status { get; set; }
                        public bool ShouldSerializeStatus()
                        {
                            if (string.IsNullOrEmpty(Status))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// RemunerationPaid and RateOfInterest are always written, as 0 and 0.0
                        /// when unset.
                        /// </summary>
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }
                    }

                    /// <summary>
                    /// Null drops the key; each element of an assigned list is written with its own
                    /// per-field rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    public partial class PvtDiscretioneryTrustJson
                    {
                        /// <summary>
                        /// PvtDiscTrustShareFlg and PvtDiscTrustBusIncFlg are always written, while
                        /// the four flags below are each dropped when null or empty.
                        /// </summary>
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustWillFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBasicFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustReceivableFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustRelativesFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBusProfFlg))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// A null trust object leaves no PvtDiscretioneryTrust key; an assigned one
                    /// always carries at least the two unguarded flags.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    public partial class NatOfBusJson
                    {
                        public partial class NatureOfBusinessJson
                        {
                            /// <summary>
                            /// Code is always written; TradeName1 and Description are optional and
                            /// dropped when null or empty.
                            /// </summary>
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            public bool ShouldSerializeTradeName1()
                            {
                                if (string.IsNullOrEmpty(TradeName1))
                                    return false;
                                else
                                    return true;
                            }

                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                if (string.IsNullOrEmpty(Description))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// The list itself has no null rule, so an assigned NatOfBus with no list
                        /// writes NatureOfBusiness as null.
                        /// </summary>
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    }
                    /// <summary>
                    /// Null drops the key, unlike the NatureOfBusiness list inside it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    public partial class DepositofTaxAccIncDtlsJson
                    {
                        /// <summary>
                        /// All five fields are always written. SrlNoOfChaln and Amount are long and
                        /// appear as 0 when unset, while BSRCode is kept as a string and is written
                        /// exactly as assigned.
                        /// </summary>
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }

                        public string BSRCode { get; set; }

                        public long SrlNoOfChaln { get; set; }

                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Null drops the key; an assigned instance writes all five fields.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls { get; set; }
                }
                #endregion

                #region PART-A BS

                public partial class PARTA_BSJson
                {

                    public partial class FundSrcJson
                    {
                        public partial class PartnerOrMemberFundJson
                        {

                            public partial class ResrNSurpJson
                            {
                                /// <summary>
                                /// No class in the balance-sheet part has a ShouldSerialize method
                                /// or a JsonProperty attribute, so every figure is always written,
                                /// as 0 when unset, and every nested object appears as null when
                                /// unset.
                                /// </summary>
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }

                                /// <summary>
                                /// A plain auto-property: it holds whatever is assigned and does
                                /// not follow the components, so setting RevResr 100, CapResr 200
                                /// and OthResr 50 leaves TotResrNSurp at 0 until a caller sets 350.
                                /// </summary>
                                public long TotResrNSurp { get; set; }
                            }

                            /// <summary>
                            /// PartnerOrMemberCap and the reserves object are the parts;
                            /// TotPartnerOrMemberFund is a separately stored total that keeps
                            /// whatever is assigned.
                            /// </summary>
                            public long PartnerOrMemberCap { get; set; }
                            public ResrNSurpJson ResrNSurp { get; set; }
                            public long TotPartnerOrMemberFund { get; set; }
                        }
                        public partial class LoanFundsJson
                        {
                            public partial class SecrLoanJson
                            {
                                public partial class RupeeLoanJson
                                {
                                    /// <summary>
                                    /// FrmBank and FrmOthrs are the parts; TotRupeeLoan is stored
                                    /// separately and keeps whatever is assigned.
                                    /// </summary>
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }

                                /// <summary>
                                /// The secured-loan key is ForeignCurrLoan, while the unsecured
                                /// class below uses ForeignCurrencyLoans; keys come from property
                                /// names, so the two differ in the JSON as well.
                                /// </summary>
                                public long ForeignCurrLoan { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotSecrLoan { get; set; }
                            }

                            public partial class UnsecrLoanJson
                            {
                                public partial class RupeeLoanJson
                                {
                                    /// <summary>
                                    /// This RupeeLoanJson is a distinct type from the one inside
                                    /// SecrLoanJson despite the shared name; inside UnsecrLoanJson
                                    /// the name resolves to this nested class, which adds
                                    /// FrmPersonSpcfdUs40A2b.
                                    /// </summary>
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }

                                }

                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                /// <summary>
                                /// Stored total, held independently of ForeignCurrencyLoans and
                                /// RupeeLoan.
                                /// </summary>
                                public long TotUnSecrLoan { get; set; }

                            }

                            /// <summary>
                            /// Both loan objects are written as null when unset; TotLoanFund is a
                            /// stored figure and keeps whatever is assigned.
                            /// </summary>
                            public SecrLoanJson SecrLoan { get; set; }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            public long TotLoanFund { get; set; }
                        }
                        public partial class AdvancesJson
                        {
                            /// <summary>
                            /// FrmPersonSpcfdUs40A2b and FrmOthers are the parts; TotalAdvances is
                            /// stored separately.
                            /// </summary>
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }

                        public LoanFundsJson LoanFunds { get; set; }
                        public long DeferredTax { get; set; }
                        public AdvancesJson Advances { get; set; }
                        /// <summary>
                        /// The top-level total of the sources side is a stored value written as
                        /// assigned, 0 by default.
                        /// </summary>
                        public long TotFundSrc { get; set; }
                    }
                    public partial class NoBooksOfAccBSJson
                    {
                        /// <summary>
                        /// A flat set of four long figures, all always written; an instance left
                        /// unset writes four zeros.
                        /// </summary>
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }

                    }
                    public partial class FundApplyJson
                    {
                        public partial class MiscAdjustJson
                        {
                            /// <summary>
                            /// The three adjustment figures and TotMiscAdjust are stored
                            /// separately, so the total keeps whatever is assigned and does not
                            /// follow them.
                            /// </summary>
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            public long TotMiscAdjust { get; set; }
                        }
                        public partial class CurrAssetLoanAdvJson
                        {
                            public partial class CurrLiabilitiesProvJson
                            {
                                public partial class ProvisionsJson
                                {
                                    /// <summary>
                                    /// The three provision figures and TotProvisions are always
                                    /// written; the total is stored, not derived.
                                    /// </summary>
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }

                                public partial class CurrLiabilitiesJson
                                {
                                    /// <summary>
                                    /// A nested creditor-details object, written as null when
                                    /// unset.
                                    /// </summary>
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    public long TotCurrLiabilities { get; set; }
                                }
                                /// <summary>
                                /// Both nested objects are written as null when unset;
                                /// TotCurrLiabilitiesProvision is a stored figure alongside them.
                                /// </summary>
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public ProvisionsJson Provisions { get; set; }
                                public long TotCurrLiabilitiesProvision { get; set; }
                            }


                            /// <summary>
                            /// CurrAsset and LoanAdv are nested objects written as null when unset;
                            /// TotCurrAssetLoanAdv is stored separately from them.
                            /// </summary>
                            public CurrAssetJson CurrAsset { get; set; }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            /// <summary>
                            /// Stored like the other totals, so it keeps whatever is assigned and
                            /// does not follow TotCurrAssetLoanAdv or the liabilities total.
                            /// </summary>
                            public long NetCurrAsset { get; set; }
                        }

                        /// <summary>
                        /// Each of the four nested objects is written as null when unset;
                        /// TotFundApply is a stored figure written as assigned.
                        /// </summary>
                        public FixedAssetJson FixedAsset { get; set; }
                        public InvestmentsJson Investments { get; set; }
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        public long TotFundApply { get; set; }
                    }

                    /// <summary>
                    /// The two sides of the balance sheet are independent objects, each written as
                    /// null when unset.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }

                    /// <summary>
                    /// Written as null when unset, alongside the two balance-sheet sides, since no
                    /// attribute drops it.
                    /// </summary>
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                }

                #endregion

            }
        }
    }

    #endregion
}
