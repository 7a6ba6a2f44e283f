/*
 * Defines a tree of plain data classes that Newtonsoft.Json writes to and reads from a nested JSON
 * document. The document covers partner and member rows, audit details, nature of business, the
 * PartA_139_8AJson block with its reasons list and depreciation years, a balance sheet, a
 * manufacturing account and two trading sales amounts. Each class has auto-properties and an empty
 * constructor, and the nesting mirrors the JSON: a parent property holds a child object or a list
 * of them, and Json.NET walks that recursively. Output is trimmed in just two ways. JsonProperty
 * with NullValueHandling.Ignore drops a null child, and ShouldSerialize methods, which Json.NET
 * finds by name, drop a string that is null or empty, or PinCode when it is zero. No class
 * computes or checks anything, so every total is written exactly as the caller stored it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// Json.NET leaves the NatOfBus key out entirely when this is null instead of
                    /// writing null; a non-null NatOfBusJson is still written as an object even if
                    /// its NatureOfBusiness list was never created.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    /// <summary>
                    /// The empty constructor leaves every member at its default, so NatOfBus starts
                    /// null and stays out of the output until a caller assigns it.
                    /// </summary>
                    public PartA_GEN2Json()
                    {
                    }
                    /// <summary>
                    /// One partner or member row. The numeric fields have no ShouldSerialize gate,
                    /// so a zero share, remuneration or rate is not filtered by this class, while
                    /// each identity string further down is dropped when null or empty.
                    /// </summary>
                    public class PartnerOrMemberInfoJson
                    {
                        /// <summary>
                        /// Address with two postal fields, PinCode as a number and ZipCode as text,
                        /// each gated on its own so an unset one is left out; nothing here stops
                        /// both from being written when both are set.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public AddressDetailWithZipCodeJson()
                            {
                            }
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// Held as a long, so an unset pin code is 0 rather than null;
                            /// ShouldSerializePinCode is what turns that 0 into an absent key.
                            /// </summary>
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Json.NET calls this by name before writing PinCode and skips the key
                            /// on false. Example: PinCode 0 gives false and no PinCode key; 123456
                            /// gives true and "PinCode":123456. A negative value is also nonzero
                            /// and is written. The gate applies to output only, so reading JSON
                            /// still sets PinCode.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0) return true; else return false;
                            }
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// Both null and "" give false, so an empty ZipCode never appears as
                            /// "ZipCode":""; any other text, even a string of spaces, passes the
                            /// IsNullOrEmpty test and is written.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                            }
                        }
                        public PartnerOrMemberInfoJson()
                        {
                        }
                        /// <summary>
                        /// PartnerForeignCompFlg, TotIncFrmMemberOfAop and PartnerOrMemberName have
                        /// no gate, so unlike PAN they are written even when they hold an empty
                        /// string; a null one is left to the serializer's general null handling.
                        /// </summary>
                        public string PartnerForeignCompFlg { get; set; }
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// Nested address object without a NullValueHandling attribute, so a null
                        /// address is not dropped by this class the way PartA_GEN2Json drops a null
                        /// NatOfBus.
                        /// </summary>
                        public PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        /// <summary>
                        /// A double, like PercentageOfShareForeignComp; a value such as 33.33 is
                        /// written as a JSON number, and 0 is written too because no
                        /// ShouldSerializeSharePercentage exists.
                        /// </summary>
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Same pattern as the three identity fields after it: a null or empty PAN
                        /// gives false and the PAN key is omitted. A row may therefore carry only
                        /// AadhaarCardNo, only LLPIdentificationNo, or several of them; no check in
                        /// this class requires any one of them.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN)) return false; else return true;
                        }
                        public string AadhaarCardNo { get; set; }
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                        }
                        public string AadhaarEnrolmentId { get; set; }
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                        }
                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (string.IsNullOrEmpty(LLPIdentificationNo)) return false; else return true;
                        }
                        
                        /// <summary>
                        /// Status, RemunerationPaid and RateOfInterest are ungated; the long and
                        /// double default to 0, and this class does not filter that 0 out.
                        /// </summary>
                        public string Status { get; set; }
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }
                    }

                    #region "Previous Year Member/Partner"

                    /// <summary>
                    /// Wrapper whose only member is the list of previous-year rows. The constructor
                    /// does not create the list, so callers must assign one before adding rows.
                    /// </summary>
                    public class PrevYrMemPartJson
                    {
                        public PrevYrMemPartJson()
                        {
                        }
                        public List<PartA_GEN2Json.PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    

                    /// <summary>
                    /// One previous-year row. AdmRet and AdmRetDate are plain strings and
                    /// SharePercentage a double, none of them gated, so whatever text or number is
                    /// assigned is written unchanged.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public PrevYrMemPartDtlsJson()
                        {
                        }
                        public string PartnerName { get; set; }
                        public string AdmRet { get; set; }
                        public string AdmRetDate { get; set; }
                        public double SharePercentage { get; set; }
                    }

                    #endregion

                    /// <summary>
                    /// Auditor and audit firm details. Only AudFrmRegNo and AudFrmAadhaar are
                    /// gated, so AudFrmPAN and both date strings are written even when empty, while
                    /// an empty registration number or Aadhaar value drops its key.
                    /// </summary>
                    public class AuditInfoJson
                    {
                        public AuditInfoJson()
                        {
                        }
                        /// <summary>
                        /// Dates here and in AuditDate are held as strings, so the text assigned is
                        /// the text written; no date format is checked or converted in this class.
                        /// </summary>
                        public string AuditReportFurnishDate { get; set; }
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true;
                        }
                        public string AudFrmPAN { get; set; }
                        public string AudFrmAadhaar { get; set; }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                        }
                        
                        public string AuditDate { get; set; }
                    }
                    
                    /// <summary>
                    /// AuditDetailsJson, AuditDetails92EJson and AuditReportDetailsJson are
                    /// separate flat classes. None references another, and AuditDetails92EJson
                    /// carries only a DateOfAudit string.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public AuditDetailsJson()
                        {
                        }
                        public string AuditedSection { get; set; }
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                    }

                    public class AuditDetails92EJson
                    {
                        public AuditDetails92EJson()
                        {
                        }
                        public string DateOfAudit { get; set; }
                    }

                    public class AuditReportDetailsJson
                    {
                        public AuditReportDetailsJson()
                        {
                        }
                        public string AuditReportAct { get; set; }
                        public string AuditReportActOthers { get; set; }
                        /// <summary>
                        /// Only AuditReportActOthers is dropped when null or empty. AuditReportAct,
                        /// AuditReportSection, OtherITActFlag and AuditReportDate have no gate, so
                        /// an empty string in any of them is still written as "".
                        /// </summary>
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true;
                        }
                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public string AuditReportDate { get; set; }
                    }
                    
                    /// <summary>
                    /// A set of flag strings. The first two flags are ungated, and the other five
                    /// are each omitted when null or empty, so a partly filled object writes the
                    /// first two keys plus only those of the five that hold text.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public PvtDiscretioneryTrustJson()
                        {
                        }
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustWillFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBasicFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustReceivableFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustRelativesFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBusProfFlg)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Holder for the list that PartA_GEN2Json.NatOfBus points to; the empty
                    /// constructor leaves NatureOfBusiness null, so callers create the list before
                    /// adding entries.
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public NatOfBusJson()
                        {
                        }
                        public List<NatOfBusJson.NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        
                        /// <summary>
                        /// One business entry. Code has no gate, while TradeName1 and Description
                        /// are dropped when null or empty. Example: with Code set, TradeName1 ""
                        /// and Description set, the output holds Code and Description only.
                        /// </summary>
                        public class NatureOfBusinessJson
                        {
                            public NatureOfBusinessJson()
                            {
                            }
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            public bool ShouldSerializeTradeName1()
                            {
                                if (string.IsNullOrEmpty(TradeName1)) return false; else return true;
                            }
                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                if (string.IsNullOrEmpty(Description)) return false; else return true;
                            }
                        }
                    }
                }




                /// <summary>
                /// Header strings plus three optional child objects. Each child is marked
                /// NullValueHandling.Ignore, so a null child vanishes from the output instead of
                /// appearing as null.
                /// </summary>
                public class PartA_139_8AJson
                {
                    public PartA_139_8AJson()
                    {
                    }
                    /// <summary>
                    /// The initializer runs during construction, so a new object already carries
                    /// "2021". When Json.NET deserializes, a value in the input replaces it, and
                    /// input without the key leaves "2021" in place.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";

                    public string PAN { get; set; }

                    public string Name { get; set; }

                    
                    /// <summary>
                    /// This property has no ShouldSerialize method of its own, because the method
                    /// below names PreviouslyFiledForThisAY_139_8A; it is therefore written whether
                    /// or not it holds text.
                    /// </summary>
                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// Json.NET matches this method to a property by the name after the
                    /// ShouldSerialize prefix, so it gates PreviouslyFiledForThisAY_139_8A; where
                    /// the method is declared does not affect the match. Null or empty gives false,
                    /// and that key is omitted.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false; else return true; 
                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }

                    /// <summary>
                    /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod are
                    /// ungated strings. Apart from PreviouslyFiledForThisAY_139_8A, the only
                    /// members of this class that can disappear from the output are the three
                    /// attributed objects.
                    /// </summary>
                    public string LaidOutIn_139_8A { get; set; }

                    public string ITRFormUpdatingInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartA_139_8AJson.UpdatingIncJson UpdatingInc { get; set; }

                    public string UpdatedReturnDuringPeriod { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartA_139_8AJson.RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                    /// <summary>
                    /// Reasons list plus notice details. The list has no NullValueHandling
                    /// attribute, unlike the parent's reference to this object, so a null list
                    /// inside an existing UpdatingInc is not dropped by anything in this class.
                    /// </summary>
                    public class UpdatingIncJson
                    {
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public ReasonsForUpdatingIncDtlsJson()
                            {
                            }
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                        public UpdatingIncJson()
                        {
                        }

                        /// <summary>
                        /// Each entry wraps one ReasonsForUpdatingIncome string, so the JSON holds
                        /// an array of objects, such as [{"ReasonsForUpdatingIncome":"A"}], rather
                        /// than an array of plain strings.
                        /// </summary>
                        public List<PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                        public string DateofNotice { get; set; }
                        /// <summary>
                        /// DateofNotice and DIN are each left out when null or empty, so an
                        /// UpdatingInc with only reasons set writes just the
                        /// ReasonsForUpdatingIncDtls key.
                        /// </summary>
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
                    /// <summary>
                    /// Two levels: UnabsorbedDepreciation is a plain ungated string, and UDYear
                    /// wraps the per-year list. Both UDYear and that list are dropped when null.
                    /// </summary>
                    public class RetrntoRedCarriedFLJson
                    {
                        public RetrntoRedCarriedFLJson()
                        {
                        }
                        public string UnabsorbedDepreciation { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson UDYear { get; set; }
                        public class UDYearJson
                        {
                            public UDYearJson()
                            {
                            }

                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public UnabsorbedDepreciationYearDtlsJson()
                                {
                                }
                                public string UnabsorbedDepreciationYear { get; set; }
                                public string ReturnFiledEffectFlg { get; set; }
                                /// <summary>
                                /// Omitted when null or empty, while UnabsorbedDepreciationYear and
                                /// ReturnType have no gate; a row with only those two set writes
                                /// two keys.
                                /// </summary>
                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false; else return true;
                                }
                                public string ReturnType { get; set; }
                            }

                            /// <summary>
                            /// NullValueHandling.Ignore drops only a null list. An empty list is
                            /// not null and is written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Referenced by PartA_139_8AJson.Applicable_139_8A. ITRForm is dropped when null
                /// or empty; AcknowledgementNo and OrigRetFiledDate have no gate.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public Applicable_139_8AJson()
                    {
                    }

                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false; else return true;
                    }

                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }

                /// <summary>
                /// Three sections, FundSrc, FundApply and NoBooksOfAccBS, whose properties are
                /// declared at the end of the class after the nested types they use.
                /// </summary>
                public class PARTA_BSJson
                {
                    public PARTA_BSJson()
                    {                                                
                    }
                    /// <summary>
                    /// Every total here and in the nested types is an ordinary settable long, and
                    /// nothing adds up the parts. TotFundSrc stays 0 unless assigned, and it can
                    /// differ from the sum of its parts without any error.
                    /// </summary>
                    public class FundSrcJson
                    {
                        public FundSrcJson()
                        {
                        }
                        
                        public PARTA_BSJson.FundSrcJson.PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public PARTA_BSJson.FundSrcJson.LoanFundsJson LoanFunds { get; set; }
                        /// <summary>
                        /// DeferredTax is a bare long while the other sources are objects, so it
                        /// always has a number, whereas PartnerOrMemberFund, LoanFunds and Advances
                        /// can be null.
                        /// </summary>
                        public long DeferredTax { get; set; }
                        public PARTA_BSJson.FundSrcJson.AdvancesJson Advances { get; set; }
                        public long TotFundSrc { get; set; }

                        public class PartnerOrMemberFundJson
                        {
                            public PartnerOrMemberFundJson()
                            {
                            }
                            
                            public long PartnerOrMemberCap { get; set; }

                            public PARTA_BSJson.FundSrcJson.PartnerOrMemberFundJson.ResrNSurpJson ResrNSurp { get; set; }

                            public long TotPartnerOrMemberFund { get; set; }

                            public class ResrNSurpJson
                            {
                                public ResrNSurpJson()
                                {
                                }
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                
                                public long CreditBalOfPLAccount { get; set; }
                                /// <summary>
                                /// TotResrNSurp is not derived from the five amounts above it. With
                                /// RevResr 10, CapResr 20, CreditBalOfPLAccount 5 and the rest 0,
                                /// it stays 0 until the caller stores 35 in it.
                                /// </summary>
                                public long TotResrNSurp { get; set; }
                            }
                        }

                        public class LoanFundsJson
                        {
                            public LoanFundsJson()
                            {
                            }
                            public PARTA_BSJson.FundSrcJson.LoanFundsJson.SecrLoanJson SecrLoan { get; set; }
                            public PARTA_BSJson.FundSrcJson.LoanFundsJson.UnsecrLoanJson UnsecrLoan { get; set; }
                            public long TotLoanFund { get; set; }

                            public class SecrLoanJson
                            {
                                public SecrLoanJson()
                                {
                                }
                                public long ForeignCurrLoan { get; set; }

                                public PARTA_BSJson.FundSrcJson.LoanFundsJson.SecrLoanJson.RupeeLoanJson RupeeLoan { get; set; }

                                public long TotSecrLoan { get; set; }

                                /// <summary>
                                /// SecrLoanJson.RupeeLoanJson and UnsecrLoanJson.RupeeLoanJson are
                                /// different types that share a simple name. The unsecured one adds
                                /// FrmPersonSpcfdUs40A2b, and an instance of one cannot be assigned
                                /// where the other is expected.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public RupeeLoanJson()
                                    {
                                    }
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }

                            public class UnsecrLoanJson
                            {
                                public UnsecrLoanJson()
                                {
                                }

                                /// <summary>
                                /// Named ForeignCurrencyLoans here but ForeignCurrLoan in
                                /// SecrLoanJson. The property name is the JSON key, so renaming
                                /// either one changes the key it writes and reads.
                                /// </summary>
                                public long ForeignCurrencyLoans { get; set; }

                                public PARTA_BSJson.FundSrcJson.LoanFundsJson.UnsecrLoanJson.RupeeLoanJson RupeeLoan { get; set; }

                                public long TotUnSecrLoan { get; set; }

                                public class RupeeLoanJson
                                {
                                    public RupeeLoanJson()
                                    {
                                    }
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }
                        }
                        
                        public class AdvancesJson
                        {
                            public AdvancesJson()
                            {
                            }
                            /// <summary>
                            /// FrmPersonSpcfdUs40A2b also appears in UnsecrLoanJson.RupeeLoanJson;
                            /// the two are separate fields with no link between them.
                            /// </summary>
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                    }

                    /// <summary>
                    /// Four object sections plus TotFundApply. As on the source side, the total is
                    /// stored, not computed, so any comparison with TotFundSrc is up to callers.
                    /// </summary>
                    public class FundApplyJson
                    {
                        public FundApplyJson()
                        {
                        }
                        public PARTA_BSJson.FundApplyJson.FixedAssetJson FixedAsset { get; set; }
                        public PARTA_BSJson.FundApplyJson.InvestmentsJson Investments { get; set; }
                        public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public PARTA_BSJson.FundApplyJson.MiscAdjustJson MiscAdjust { get; set; }
                        public long TotFundApply { get; set; }

                        public class FixedAssetJson
                        {
                            public FixedAssetJson()
                            {
                            }
                            /// <summary>
                            /// GrossBlock, Depreciation and NetBlock are independent fields. A
                            /// caller setting 100 and 30 for the first two must also set NetBlock
                            /// to 70 itself, because nothing here derives it.
                            /// </summary>
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }

                            public long TotFixedAsset { get; set; }
                        }

                        public class InvestmentsJson
                        {
                            public InvestmentsJson()
                            {
                            }

                            /// <summary>
                            /// LongTermInvJson and ShortTermInvJson each declare their own
                            /// EquityInstrumentsJson with identical members. They are distinct
                            /// types, so an instance of one cannot be assigned to the other's
                            /// EquityInstruments property.
                            /// </summary>
                            public class LongTermInvJson
                            {
                                public LongTermInvJson()
                                {
                                }

                                public class EquityInstrumentsJson
                                {
                                    public EquityInstrumentsJson()
                                    {
                                    }
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                /// <summary>
                                /// InvInProperty exists only on the long-term side; apart from it
                                /// and their totals, the long-term and short-term classes share the
                                /// same member names.
                                /// </summary>
                                public long InvInProperty { get; set; }
                                public PARTA_BSJson.FundApplyJson.InvestmentsJson.LongTermInvJson.EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                            }

                            public class ShortTermInvJson
                            {
                                public ShortTermInvJson()
                                {
                                }
                                public class EquityInstrumentsJson
                                {
                                    public EquityInstrumentsJson()
                                    {
                                    }
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }

                                public PARTA_BSJson.FundApplyJson.InvestmentsJson.ShortTermInvJson.EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }
                            }
                            
                            /// <summary>
                            /// Nesting a class declaration adds nothing to the JSON; only these
                            /// properties, together with TotInvestments, produce the keys of an
                            /// InvestmentsJson object.
                            /// </summary>
                            public PARTA_BSJson.FundApplyJson.InvestmentsJson.LongTermInvJson LongTermInv { get; set; }
                            public PARTA_BSJson.FundApplyJson.InvestmentsJson.ShortTermInvJson ShortTermInv { get; set; }
                            
                            public long TotInvestments { get; set; }
                        }

                        /// <summary>
                        /// Holds current assets, loans and advances, and current liabilities with
                        /// provisions as three objects. TotCurrAssetLoanAdv and NetCurrAsset are
                        /// stored longs and are not computed from those objects.
                        /// </summary>
                        public class CurrAssetLoanAdvJson
                        {
                            public CurrAssetLoanAdvJson()
                            {
                            }
                            /// <summary>
                            /// CurrLiabilities and Provisions each have their own total, alongside
                            /// TotCurrLiabilitiesProvision, and all three totals are independent
                            /// stored values.
                            /// </summary>
                            public class CurrLiabilitiesProvJson
                            {
                                public CurrLiabilitiesProvJson()
                                {
                                }
                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrLiabilitiesProvJson.CurrLiabilitiesJson CurrLiabilities { get; set; }

                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrLiabilitiesProvJson.ProvisionsJson Provisions { get; set; }

                                public long TotCurrLiabilitiesProvision { get; set; }

                                public class CurrLiabilitiesJson
                                {
                                    public CurrLiabilitiesJson()
                                    {
                                    }
                                    
                                    public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrLiabilitiesProvJson.CurrLiabilitiesJson.SundryCreditorDtlsJson SundryCreditorDtls { get; set; }

                                    public long LiabForLeasedAsset { get; set; }

                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    public long TotCurrLiabilities { get; set; }
                                    /// <summary>
                                    /// Same members as SundryDebtorDtlsJson under CurrAssetJson,
                                    /// including the OutstandindMorethanOneYr spelling. That
                                    /// property name is the JSON key, so changing it changes the
                                    /// JSON.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public SundryCreditorDtlsJson()
                                        {
                                        }
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                }

                                public class ProvisionsJson
                                {
                                    public ProvisionsJson()
                                    {
                                    }
                                    public long ITProvision { get; set; }

                                    public long ELSuperAnnGratProvision { get; set; }

                                    public long OthProvision { get; set; }

                                    public long TotProvisions { get; set; }
                                }
                            }

                            public class LoanAdvJson
                            {
                                public LoanAdvJson()
                                {
                                }
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                                /// <summary>
                                /// LoanAdvIncluded splits loans and advances into
                                /// PurposeOFBusOrProf and NotForPurposeOFBusOrProf. Nothing ties
                                /// these two to TotLoanAdv, so their sum is not checked against it.
                                /// </summary>
                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.LoanAdvJson.LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                                public class LoanAdvIncludedJson
                                {
                                    public LoanAdvIncludedJson()
                                    {
                                    }
                                    public long PurposeOFBusOrProf { get; set; }

                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                            }

                            public class CurrAssetJson
                            {
                                public CurrAssetJson()
                                {
                                }
                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrAssetJson.InventoriesJson Inventories { get; set; }
                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrAssetJson.SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrAssetJson.CashOrBankBalJson CashOrBankBal { get; set; }
                                
                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }

                                public class CashOrBankBalJson
                                {
                                    public CashOrBankBalJson()
                                    {
                                    }
                                    public long BankBal { get; set; }

                                    public long CashinHand { get; set; }

                                    public long Others { get; set; }
                                    
                                    public long TotCashOrBankBal { get; set; }
                                }

                                public class SundryDebtorDtlsJson
                                {
                                    public SundryDebtorDtlsJson()
                                    {
                                    }
                                    public long OutstandindMorethanOneYr { get; set; }

                                    public long Others { get; set; }

                                    public long TotalSundryDebtors { get; set; }
                                }

                                public class InventoriesJson
                                {
                                    public InventoriesJson()
                                    {
                                    }

                                    public long RawMatl { get; set; }

                                    public long WorkInProgress { get; set; }

                                    public long FinOrTradGood { get; set; }

                                    public long StkInTrade { get; set; }

                                    public long StoresConsumables { get; set; }

                                    public long LooseTools { get; set; }

                                    public long Others { get; set; }

                                    /// <summary>
                                    /// TotInventries keeps its spelling as the JSON key. Like the
                                    /// other totals, it is not summed from RawMatl through Others.
                                    /// </summary>
                                    public long TotInventries { get; set; }
                                }
                            }

                            public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrAssetJson CurrAsset { get; set; }
                            public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public PARTA_BSJson.FundApplyJson.CurrAssetLoanAdvJson.CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            public long NetCurrAsset { get; set; }
                        }

                        /// <summary>
                        /// Three amounts and TotMiscAdjust, with no arithmetic linking them.
                        /// </summary>
                        public class MiscAdjustJson
                        {
                            public MiscAdjustJson()
                            {
                            }
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }

                            public long TotMiscAdjust { get; set; }
                        }
                    }

                    /// <summary>
                    /// A flat set of four amounts, separate from FundSrc and FundApply; nothing
                    /// here prevents all three sections from being filled at once.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public NoBooksOfAccBSJson()
                        {
                        }
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }

                    /// <summary>
                    /// Only these three properties give PARTA_BSJson its JSON keys. Each starts
                    /// null because the constructor is empty.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                }

                public class ManufacturingAccountJson
                {
                    public ManufacturingAccountJson()
                    {
                    }
                    public class OpeningInventoryJson
                    {
                        public OpeningInventoryJson()
                        {
                        }
                        /// <summary>
                        /// OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc sit
                        /// beside their parts, and none is derived. For instance, OpngStckRawMat 50
                        /// and OpngStckWrkinPrgrs 20 leave OpngInvntryTotal at 0 until the caller
                        /// sets 70.
                        /// </summary>
                        public long OpngStckRawMat { get; set; }
                        public long OpngStckWrkinPrgrs { get; set; }
                        public long OpngInvntryTotal { get; set; }
                        public long Purchases { get; set; }
                        public long DirectWages { get; set; }
                        public long DirectExpenses { get; set; }
                        public long CarriageInward { get; set; }
                        public long PowerAndFuel { get; set; }
                        public long OthDirectExpenses { get; set; }
                        public long IndirectWages { get; set; }
                        public long FactoryRentAndRates { get; set; }
                        public long FactoryInsurance { get; set; }
                        public long FactoryFuelAndPower { get; set; }
                        public long FactoryGeneralExpenses { get; set; }
                        public long DeprctnOfFactoryMachinery { get; set; }
                        public long TotalFactoryOverheads { get; set; }
                        public long TotalDebtsManfctrngAcc { get; set; }
                    }
                    
                    public class ClosingStockJson
                    {
                        public ClosingStockJson()
                        {
                        }
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        /// <summary>
                        /// ClsngStckTotal is likewise stored, not summed from ClsngStckRawMaterial
                        /// and ClsngStckWrkInPrgrs.
                        /// </summary>
                        public long ClsngStckTotal { get; set; }
                    }
                    public ManufacturingAccountJson.OpeningInventoryJson OpeningInventory { get; set; }

                    public ManufacturingAccountJson.ClosingStockJson ClosingStock { get; set; }

                    /// <summary>
                    /// CostOfGoodsPrdcd is a stored value like the totals; nothing here works it
                    /// out from OpeningInventory and ClosingStock.
                    /// </summary>
                    public long CostOfGoodsPrdcd { get; set; }
                }

                public partial class TradingAccountJson
                {
                    /// <summary>
                    /// Two sale amounts as longs. Zero is not filtered out, because neither
                    /// property has a ShouldSerialize gate.
                    /// </summary>
                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                }
            }
        }
    }

}
