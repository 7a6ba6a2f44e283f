/*
 * Defines the Newtonsoft.Json object model for several sections nested inside
 * ITR5U_23MainJson.ITRJson.ITR5Json: general partner and member data, the 139_8A block, the
 * balance sheet and a manufacturing account. The classes hold data and no logic. With the default
 * contract resolver, Json.NET maps each property to a JSON key with the same name and fills or
 * reads it by reflection. Output is trimmed in two ways: [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] drops a null object or list, and ShouldSerializeX methods, which
 * Json.NET finds by name, drop a null or empty string or a PinCode of zero. Numeric fields without
 * such a method, totals included, are written as they are, zero or not.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region ITRJson
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Schedule-PARTA_GEN
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// When PrevYrMemPart is null, its key is left out of the output, and the same
                    /// holds for the three attributed properties below. On reading, an absent key
                    /// leaves the property null. The attribute only acts on null, so an object
                    /// whose fields all hold defaults is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartJson PrevYrMemPart { get; set; }
                    /// <summary>
                    /// An empty list is not null, so it is still written as []. Only a null list is
                    /// dropped.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    #region Schedule PrevYrMemPartJson
                    /// <summary>
                    /// Holds one date string, stored and written as given. No date parsing happens
                    /// here.
                    /// </summary>
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }
                    }
                    /// <summary>
                    /// Auditor and audit firm details. Only AudFrmRegNo and AudFrmAadhaar can be
                    /// left out of the output. Under default serializer settings the other strings
                    /// are written even when null.
                    /// </summary>
                    public class AuditInfoJson
                    {
                        public string AuditReportFurnishDate { get; set; }
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing AudFrmRegNo because its name is
                        /// ShouldSerialize plus the property name. Renaming either one without the
                        /// other silently disables the check, and the field is then always written.
                        /// Example: AudFrmRegNo = "" returns false and the key is absent; "R1"
                        /// returns true and the key is written.
                        /// </summary>
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if (String.IsNullOrEmpty(AudFrmRegNo))
                                return false;
                            else
                                return true;

                        }
                        public string AudFrmPAN { get; set; }
                        public string AudFrmAadhaar { get; set; }
                        /// <summary>
                        /// The same test applies to AudFrmAadhaar: null or "" leaves it out. A
                        /// string of spaces is not empty, so it is still written.
                        /// </summary>
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (String.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// AuditDate and AuditReportFurnishDate are separate plain strings. Nothing
                        /// here checks their format or how they relate.
                        /// </summary>
                        public string AuditDate { get; set; }
                    }
                    /// <summary>
                    /// Flags and dates are kept as strings, so any code values or date formats must
                    /// already be correct when assigned. This class does not validate them.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public string AuditedSection { get; set; }
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                    }
                    public class AuditReportDetailsJson
                    {
                        public string AuditReportAct { get; set; }
                        public string AuditReportActOthers { get; set; }
                        /// <summary>
                        /// AuditReportActOthers is omitted when null or empty. Nothing here ties it
                        /// to the value of AuditReportAct or OtherITActFlag, so keeping them
                        /// consistent is up to the caller.
                        /// </summary>
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (String.IsNullOrEmpty(AuditReportActOthers))
                                return false;
                            else
                                return true;

                        }
                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public string AuditReportDate { get; set; }
                    }
                    #endregion

                    #region Schedule DetailsOfRemunerationPartJson
                    /// <summary>
                    /// A wrapper that only holds the list of detail rows. The list has no
                    /// NullValueHandling attribute, so under default settings a null list is
                    /// written as null. A null wrapper, by contrast, is dropped by the attribute on
                    /// PrevYrMemPart.
                    /// </summary>
                    public class PrevYrMemPartJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }
                        public string AdmRet { get; set; }
                        public string AdmRetDate { get; set; }
                        /// <summary>
                        /// SharePercentage is a double, so a value such as 33.33 is written as a
                        /// JSON number with binary rounding. It has no ShouldSerialize method, so 0
                        /// is written too.
                        /// </summary>
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// PAN is dropped when null or empty. Every other field of the row is
                        /// written regardless.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// A whole-number amount: a long holds no fraction, so any fractional part
                        /// must be removed before assigning. Zero is still written because this
                        /// property has no ShouldSerialize method.
                        /// </summary>
                        public long RemunerationpaidAmt { get; set; }
                    }
                    #endregion

                    #region Schedule PartnerOrMemberInfoJson
                    /// <summary>
                    /// One partner or member row. The numbers (shares, remuneration, rate) are
                    /// always written. PAN, AadhaarCardNo, AadhaarEnrolmentId and
                    /// LLPIdentificationNo are each omitted when null or empty. A row can therefore
                    /// carry one of them without emitting empty keys for the rest.
                    /// </summary>
                    public class PartnerOrMemberInfoJson
                    {
                        public string PartnerForeignCompFlg { get; set; }
                        /// <summary>
                        /// PercentageOfShareForeignComp is written even when 0, whatever
                        /// PartnerForeignCompFlg holds. Nothing links the flag to the percentage.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// This property has no NullValueHandling attribute, so under default
                        /// serializer settings a null address is written as null rather than left
                        /// out.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            /// <summary>
                            /// PinCode is a long and cannot be null, so zero is the value that
                            /// suppresses it. Example: PinCode = 0 returns false and no PinCode key
                            /// is written. On reading, an absent key leaves PinCode at 0, so the
                            /// next write omits it again. PinCode = 400001 returns true and is
                            /// written.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {

                                if (PinCode == 0)
                                    return false;
                                else
                                    return true;

                            }
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// ZipCode is omitted when null or empty, independently of PinCode.
                            /// Nothing enforces that exactly one of them is set, so both may
                            /// appear, or neither.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (String.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;

                            }
                        }
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// Each identifier string here has its own ShouldSerialize method with the
                        /// same null-or-empty test. The methods are independent, so setting more
                        /// than one identifier writes all of them.
                        /// </summary>
                        public string AadhaarCardNo { get; set; }
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (String.IsNullOrEmpty(AadhaarCardNo))
                                return false;
                            else
                                return true;

                        }
                        public string AadhaarEnrolmentId { get; set; }
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (String.IsNullOrEmpty(AadhaarEnrolmentId))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// LLPIdentificationNo follows the same rule: omitted when null or "",
                        /// written for any other string.
                        /// </summary>
                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (String.IsNullOrEmpty(LLPIdentificationNo))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// Under default settings, Status is written even when null.
                        /// RemunerationPaid and RateOfInterest are written even when zero.
                        /// </summary>
                        public string Status { get; set; }
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }
                    }

                    #endregion

                    #region Schedule PvtDiscretioneryTrustJson
                    /// <summary>
                    /// A group of string flags. PvtDiscTrustShareFlg and PvtDiscTrustBusIncFlg are
                    /// always written. Each remaining flag has its own null-or-empty check and is
                    /// dropped when unset.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        /// <summary>
                        /// Example: PvtDiscTrustWillFlg = null gives false, and the key is left
                        /// out. Any non-empty string is written unchanged, whatever its content.
                        /// </summary>
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustWillFlg))
                                return false;
                            else
                                return true;

                        }
                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustBasicFlg))
                                return false;
                            else
                                return true;

                        }
                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustReceivableFlg))
                                return false;
                            else
                                return true;

                        }
                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustRelativesFlg))
                                return false;
                            else
                                return true;

                        }
                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustBusProfFlg))
                                return false;
                            else
                                return true;

                        }
                    }
                    #endregion

                    #region Schedule NatOfBusJson

                    /// <summary>
                    /// Holds the list of business entries. The list has no attribute, so under
                    /// default settings a null list is written as null. A null NatOfBus itself is
                    /// dropped by the attribute on the NatOfBus property.
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        public class NatureOfBusinessJson
                        {
                            /// <summary>
                            /// Code is always written. TradeName1 and Description are each omitted
                            /// when null or empty.
                            /// </summary>
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            public bool ShouldSerializeTradeName1()
                            {
                                if (String.IsNullOrEmpty(TradeName1))
                                    return false;
                                else
                                    return true;

                            }
                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                if (String.IsNullOrEmpty(Description))
                                    return false;
                                else
                                    return true;

                            }

                        }
                    }
                    #endregion
                }
                #endregion

                #region Schedule-PARTA_139_8A
                /// <summary>
                /// A flat set of strings plus three optional sub-objects. Applicable_139_8A,
                /// UpdatingInc and RetrntoRedCarriedFL are dropped when null. Except for
                /// PreviouslyFiledForThisAY_139_8A, the plain strings are written even when null
                /// under default settings.
                /// </summary>
                public class PartA_139_8AJson
                {
                    public string PAN { get; set; }
                    public string Name { get; set; }
                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// Json.NET links this method to PreviouslyFiledForThisAY_139_8A by name alone,
                    /// so it works even though it is declared above that property. It does not
                    /// cover PreviouslyFiledForThisAY, which has no such method and is always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (String.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        else
                            return true;

                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }
                    /// <summary>
                    /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod are plain
                    /// strings. Nothing here checks them against whether UpdatingInc or
                    /// Applicable_139_8A is set.
                    /// </summary>
                    public string LaidOutIn_139_8A { get; set; }
                    public string ITRFormUpdatingInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    public string UpdatedReturnDuringPeriod { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }



                    /// <summary>
                    /// Set to "2021" when the object is constructed, so a new object writes that
                    /// value unless it is changed. When deserializing, an AssessmentYear in the
                    /// JSON overwrites it; if the key is absent, the initial value stays.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";




                    /// <summary>
                    /// DateofNotice and DIN are each dropped when null or empty, independently of
                    /// each other. ReasonsForUpdatingIncDtls has no such rule and, under default
                    /// settings, is written as null when unset.
                    /// </summary>
                    public class UpdatingIncJson
                    {
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                        /// <summary>
                        /// One reason per entry. The list may hold duplicates, and nothing limits
                        /// its length.
                        /// </summary>
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                        public string DateofNotice { get; set; }
                        public bool ShouldSerializeDateofNotice()
                        {
                            if (String.IsNullOrEmpty(DateofNotice))
                                return false;
                            else
                                return true;

                        }
                        public string DIN { get; set; }
                        public bool ShouldSerializeDIN()
                        {
                            if (String.IsNullOrEmpty(DIN))
                                return false;
                            else
                                return true;

                        }
                    }
                    /// <summary>
                    /// UnabsorbedDepreciation is always written. UDYear is dropped when null, and
                    /// inside it the list of year rows is also dropped when null. So a null UDYear
                    /// writes no UDYear key, while a UDYear whose list is null writes an empty
                    /// object {}.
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
                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public string UnabsorbedDepreciationYear { get; set; }
                                public string ReturnFiledEffectFlg { get; set; }
                                /// <summary>
                                /// ReturnFiledEffectFlg is omitted when null or empty.
                                /// UnabsorbedDepreciationYear and ReturnType in the same row are
                                /// always written.
                                /// </summary>
                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (String.IsNullOrEmpty(ReturnFiledEffectFlg))
                                        return false;
                                    else
                                        return true;

                                }
                                public string ReturnType { get; set; }
                            }
                        }
                    }

                }
                #endregion

                #region Schedule-Applicable_139_8A
                /// <summary>
                /// ITRForm is dropped when null or empty. AcknowledgementNo and OrigRetFiledDate
                /// are always written, as null when unset under default settings.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeITRForm()
                    {
                        if (String.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;

                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                #endregion

                #region Schedule-PARTA_BS
                /// <summary>
                /// Balance sheet data. The amounts are long whole numbers, and no class here has
                /// ShouldSerialize methods or NullValueHandling attributes. Every field is
                /// therefore written, zeros included, and under default settings null sub-objects
                /// are written as null. Each total field is stored exactly as assigned, and nothing
                /// here adds up its parts.
                /// </summary>
                public class PARTA_BSJson
                {
                    /// <summary>
                    /// FundSrc, FundApply and NoBooksOfAccBS are independent properties. The class
                    /// does not require any of them to be set.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                    #region 
                    public class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public class PartnerOrMemberFundJson
                        {
                            public long PartnerOrMemberCap { get; set; }
                            /// <summary>
                            /// TotResrNSurp is a separate field and does not follow the five
                            /// amounts above it. For example, setting RevResr from 0 to 100 leaves
                            /// TotResrNSurp at whatever value was last assigned.
                            /// </summary>
                            public class ResrNSurpJson
                            {
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                public long TotResrNSurp { get; set; }
                            }
                            public ResrNSurpJson ResrNSurp { get; set; }
                            /// <summary>
                            /// TotPartnerOrMemberFund likewise does not follow PartnerOrMemberCap
                            /// or ResrNSurp.
                            /// </summary>
                            public long TotPartnerOrMemberFund { get; set; }
                        }
                        public LoanFundsJson LoanFunds { get; set; }
                        public class LoanFundsJson
                        {
                            public class SecrLoanJson
                            {
                                public long ForeignCurrLoan { get; set; }
                                /// <summary>
                                /// This RupeeLoanJson is nested in SecrLoanJson. It is a different
                                /// type from the RupeeLoanJson inside UnsecrLoanJson, which has an
                                /// extra FrmPersonSpcfdUs40A2b field. Code must qualify the name
                                /// with its enclosing class to get the right one.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotSecrLoan { get; set; }
                            }
                            public SecrLoanJson SecrLoan { get; set; }
                            public class UnsecrLoanJson
                            {
                                public long ForeignCurrencyLoans { get; set; }
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotUnSecrLoan { get; set; }
                            }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            /// <summary>
                            /// TotLoanFund is stored on its own and is not computed from
                            /// TotSecrLoan and TotUnSecrLoan here.
                            /// </summary>
                            public long TotLoanFund { get; set; }
                        }
                        /// <summary>
                        /// DeferredTax is an amount directly on FundSrc, not part of any nested
                        /// group.
                        /// </summary>
                        public long DeferredTax { get; set; }
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                        public AdvancesJson Advances { get; set; }
                        /// <summary>
                        /// TotFundSrc is stored as assigned. Nothing in FundSrcJson or
                        /// FundApplyJson compares it with TotFundApply.
                        /// </summary>
                        public long TotFundSrc { get; set; }
                    }
                    public class FundApplyJson
                    {
                        public class FixedAssetJson
                        {
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            /// <summary>
                            /// NetBlock is a separate field and is not derived from GrossBlock and
                            /// Depreciation in this class.
                            /// </summary>
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }
                        }
                        public FixedAssetJson FixedAsset { get; set; }
                        public class InvestmentsJson
                        {
                            /// <summary>
                            /// LongTermInvJson and ShortTermInvJson differ only by InvInProperty
                            /// and the name of their total. Each declares its own
                            /// EquityInstrumentsJson, so the two equity types are not
                            /// interchangeable even though their fields match.
                            /// </summary>
                            public class LongTermInvJson
                            {
                                public long InvInProperty { get; set; }
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                            }
                            public LongTermInvJson LongTermInv { get; set; }
                            public class ShortTermInvJson
                            {
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }
                            }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }
                        }
                        public InvestmentsJson Investments { get; set; }
                        /// <summary>
                        /// Current assets, loans and advances, and current liabilities sit side by
                        /// side here. NetCurrAsset is a stored value, not derived from
                        /// TotCurrAssetLoanAdv or TotCurrLiabilitiesProvision by this code.
                        /// </summary>
                        public class CurrAssetLoanAdvJson
                        {
                            public class CurrAssetJson
                            {
                                public class InventoriesJson
                                {
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                    public long TotInventries { get; set; }
                                }
                                public InventoriesJson Inventories { get; set; }
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }
                                }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }
                            }
                            public CurrAssetJson CurrAsset { get; set; }
                            public class LoanAdvJson
                            {
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                                /// <summary>
                                /// A breakdown of loans and advances by purpose. It is separate
                                /// from AdvRecoverable, Deposits and BalWithRevAuth, and nothing
                                /// here adds it into TotLoanAdv.
                                /// </summary>
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                            }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public class CurrLiabilitiesProvJson
                            {
                                public class CurrLiabilitiesJson
                                {
                                    /// <summary>
                                    /// Same shape as SundryDebtorDtlsJson, but a separate type.
                                    /// Values cannot be assigned from one to the other without
                                    /// copying field by field.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    public long TotCurrLiabilities { get; set; }
                                }
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public class ProvisionsJson
                                {
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }
                                public ProvisionsJson Provisions { get; set; }
                                public long TotCurrLiabilitiesProvision { get; set; }
                            }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            public long NetCurrAsset { get; set; }
                        }
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        /// <summary>
                        /// With the default contract resolver, Json.NET uses each property name,
                        /// such as AccumultedLosses, as the JSON key. Renaming a property changes
                        /// the key that is written and the key expected when reading.
                        /// </summary>
                        public class MiscAdjustJson
                        {
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            public long TotMiscAdjust { get; set; }
                        }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        public long TotFundApply { get; set; }
                    }
                    /// <summary>
                    /// A separate set of four amounts. Nothing here links them to matching figures
                    /// in FundApply, such as TotalSundryDebtors or CashOrBankBal.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region Schedule-ManufacturingAccount
                public partial class ManufacturingAccountJson
                {
                    /// <summary>
                    /// Two groups and a single cost figure. No property here is attributed or
                    /// conditional, so all are written, and under default settings a null group is
                    /// written as null.
                    /// </summary>
                    public OpeningInventoryJson OpeningInventory { get; set; }
                    public partial class OpeningInventoryJson
                    {
                        public long OpngStckRawMat { get; set; }
                        public long OpngStckWrkinPrgrs { get; set; }
                        /// <summary>
                        /// OpngInvntryTotal is stored as assigned and does not follow
                        /// OpngStckRawMat or OpngStckWrkinPrgrs. Purchases sits in the same group
                        /// but is a separate field.
                        /// </summary>
                        public long OpngInvntryTotal { get; set; }
                        public long Purchases { get; set; }
                    }
                    public ClosingStockJson ClosingStock { get; set; }
                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        /// <summary>
                        /// ClsngStckTotal is likewise independent of the two closing stock amounts
                        /// above it.
                        /// </summary>
                        public long ClsngStckTotal { get; set; }
                    }
                    /// <summary>
                    /// CostOfGoodsPrdcd is not computed from OpeningInventory and ClosingStock by
                    /// this class. It holds whatever value the caller assigns.
                    /// </summary>
                    public long CostOfGoodsPrdcd { get; set; }
                }
                #endregion

            }
        }
    }
    #endregion
}
