    /*
     * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON; reference
     * properties and lists link them, so the JSON nesting follows the object graph. Keys come from
     * the property names under the serializer's naming rules, since no attribute here sets a name.
     * Two mechanisms decide what is written: public ShouldSerializeX methods, which the serializer
     * finds by name and which drop empty strings or zero numbers, and NullValueHandling.Ignore
     * attributes, which drop null object references. No property is derived from another, so
     * totals and flags are written exactly as assigned.
     */
    using System;
    using System.Collections.Generic;
    using Newtonsoft.Json;
    
    namespace BriteRex.API21
            {
    	
    			public partial class ITR3U_23MainJson
    			{
    					public partial class ITRJSon
    				{
    			
    							public partial class AssesseerepJSon
    					{
    						
    						/// <summary>
    						/// This property has no ShouldSerialize method and no attribute, so the
    						/// serializer's own settings decide how a null or empty name is
    						/// written.
    						/// </summary>
    						public String RepName { get; set; }
    						
    						
    						public String RepCapacity { get; set; }
    						/// <summary>
    						/// Newtonsoft.Json finds this method by its name, ShouldSerialize plus
    						/// the property name, and calls it before writing the property. If it
    						/// returns false the key is left out entirely rather than written as
    						/// null or "". For example, null or "" omits RepCapacity, while " " is
    						/// written because IsNullOrEmpty does not trim whitespace.
    						/// </summary>
    						public bool ShouldSerializeRepCapacity()
    						{
    						   if (string.IsNullOrEmpty(RepCapacity))
    							return false;
    						   else
    							return true;
    						 }
    						
    																	
    						/// <summary>
    						/// RepAddress has no ShouldSerialize partner, unlike RepCapacity,
    						/// RepPAN and RepAadhaar, so it is written even when empty.
    						/// </summary>
    						public String RepAddress { get; set; }
    																
    						
    						public String RepPAN { get; set; }
    						/// <summary>
    						/// This follows the same rule as ShouldSerializeRepCapacity. Renaming
    						/// RepPAN without renaming this method would silently stop the
    						/// omission, because the two are matched only by name.
    						/// </summary>
    						public bool ShouldSerializeRepPAN()
    						{
    						   if (string.IsNullOrEmpty(RepPAN))
    							return false;
    						   else
    							return true;
    						 }
    						
    						
    						public String RepAadhaar { get; set; }
    						public bool ShouldSerializeRepAadhaar()
    						{
    						   if (string.IsNullOrEmpty(RepAadhaar))
    							return false;
    						   else
    							return true;
    						 }
    						
    
    				
    					}
    	
    						public partial class CompdirectorprvyrJSon
    					{
    						
    						/// <summary>
    						/// The list is written as a JSON array. A null list has no attribute
    						/// here, so how it appears follows the serializer settings, while an
    						/// empty list is written as [].
    						/// </summary>
    						public List<CompdirectorprvyrdtlJSon> CompDirectorPrvYrDtls { get; set; }
    
    				
    					}
    	
    						public partial class CompdirectorprvyrdtlJSon
    					{
    						
    						public String NameOfCompany { get; set; }
    						
    						
    						public String CompanyType { get; set; }
    						
    						
    						public String PAN { get; set; }
    						/// <summary>
    						/// This ShouldSerializePAN belongs to this class only. The serializer
    						/// matches it per type, so the PAN properties in the other classes need
    						/// their own methods to get the same omission.
    						/// </summary>
    						public bool ShouldSerializePAN()
    						{
    						   if (string.IsNullOrEmpty(PAN))
    							return false;
    						   else
    							return true;
    						 }
    						
    						/// <summary>
    						/// SharesTypes is kept as free text. Nothing here checks its value, and
    						/// it is written even when empty.
    						/// </summary>
    						public String SharesTypes { get; set; }
    
    						
    						public String DIN { get; set; }
    						/// <summary>
    						/// The DIN key is omitted when DIN is null or "". A value such as "0"
    						/// is not empty, so it is still written.
    						/// </summary>
    						public bool ShouldSerializeDIN()
    						{
    						   if (string.IsNullOrEmpty(DIN))
    							return false;
    						   else
    							return true;
    						 }
    						
    
    				
    					}
    	
    						public partial class PartnerinfirmJSon
    					{
    						
    						/// <summary>
    						/// This wrapper holds only the list, so the JSON shape is an object
    						/// with one array key rather than a bare array.
    						/// </summary>
    						public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
    
    				
    					}
    	
    						public partial class PartnerinfirmdtlJSon
    					{
    																	
    						public String NameOfFirm { get; set; }
    																
    						
    						/// <summary>
    						/// PAN here has no ShouldSerializePAN, unlike CompdirectorprvyrdtlJSon
    						/// and HeldunlistedeqshrpryrdtlJSon, so an empty PAN in this class is
    						/// still written.
    						/// </summary>
    						public String PAN { get; set; }
    
    				
    					}
    	
    						public partial class HeldunlistedeqshrpryrJSon
    					{
    						
    						/// <summary>
    						/// Each list element becomes one object in the array. Element order is
    						/// kept as the list holds it.
    						/// </summary>
    						public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
    
    				
    					}
    	
    						public partial class HeldunlistedeqshrpryrdtlJSon
    					{
    						
    						public String NameOfCompany { get; set; }
    						
    						
    						public String CompanyType { get; set; }
    						
    						
    						public String PAN { get; set; }
    						public bool ShouldSerializePAN()
    						{
    						   if (string.IsNullOrEmpty(PAN))
    							return false;
    						   else
    							return true;
    						 }
    						
    						/// <summary>
    						/// The opening and closing balances have no ShouldSerialize methods, so
    						/// zero is written as 0. The in-year movement fields below are dropped
    						/// when zero. Nothing checks that the closing balance agrees with
    						/// opening plus acquisitions minus transfers.
    						/// </summary>
    						public long OpngBalNumberOfShares { get; set; }
    						
    						
    						public long OpngBalCostOfAcquisition { get; set; }
    						
    						
    						public long ShrAcqDurYrNumberOfShares { get; set; }
    						/// <summary>
    						/// The test is != 0, not &gt; 0, so a negative count such as -5 is
    						/// still written. Only exactly 0 is omitted, for example 0 drops the
    						/// key and 500 writes 500.
    						/// </summary>
    						public bool ShouldSerializeShrAcqDurYrNumberOfShares()
    						{
    						   if (ShrAcqDurYrNumberOfShares != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						
    						/// <summary>
    						/// The date is held as a string in whatever format the caller supplies.
    						/// It is omitted only when null or "", and no parsing or validation
    						/// happens here.
    						/// </summary>
    						public String DateOfSubscrPurchase { get; set; }
    						public bool ShouldSerializeDateOfSubscrPurchase()
    						{
    						   if (string.IsNullOrEmpty(DateOfSubscrPurchase))
    							return false;
    						   else
    							return true;
    						 }
    						
    						
    						public long FaceValuePerShare { get; set; }
    						/// <summary>
    						/// Zero is treated as "not given", so a real face value of 0 cannot be
    						/// written. Any non-zero value, including negatives, is kept.
    						/// </summary>
    						public bool ShouldSerializeFaceValuePerShare()
    						{
    						   if (FaceValuePerShare != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						
    						public long IssuePricePerShare { get; set; }
    						public bool ShouldSerializeIssuePricePerShare()
    						{
    						   if (IssuePricePerShare != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						
    						public long PurchasePricePerShare { get; set; }
    						public bool ShouldSerializePurchasePricePerShare()
    						{
    						   if (PurchasePricePerShare != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						
    						public long ShrTrnfNumberOfShares { get; set; }
    						/// <summary>
    						/// The transfer count and the sale consideration below are tested
    						/// separately. A transfer with a count but zero consideration writes
    						/// only the count key.
    						/// </summary>
    						public bool ShouldSerializeShrTrnfNumberOfShares()
    						{
    						   if (ShrTrnfNumberOfShares != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						
    						public long ShrTrnfSaleConsideration { get; set; }
    						public bool ShouldSerializeShrTrnfSaleConsideration()
    						{
    						   if (ShrTrnfSaleConsideration != 0)
    							return true;
    						   else
    							return false;
    						 }
    						
    						/// <summary>
    						/// Because long defaults to 0, a new object always writes this key with
    						/// value 0 until it is set.
    						/// </summary>
    						public long ClsngBalNumberOfShares { get; set; }
    						
    						
    						public long ClsngBalCostOfAcquisition { get; set; }
    
    				
    					}
    	
    						public partial class PartA_139_8AJson
    					{
    						
    						/// <summary>
    						/// PAN and Name have no omission rule and are written whatever their
    						/// value.
    						/// </summary>
    						public String PAN { get; set; }
    																
    						
    						public String Name { get; set; }
    																
    						
    						public String AadhaarCardNo { get; set; }
    						/// <summary>
    						/// The Aadhaar number and the enrolment id each have their own test, so
    						/// both, one or neither key may appear depending on which strings are
    						/// non-empty.
    						/// </summary>
    						public bool ShouldSerializeAadhaarCardNo()
    						{
    						   if (string.IsNullOrEmpty(AadhaarCardNo))
    							return false;
    						   else
    							return true;
    						 }
    						
    						
    						public String AadhaarEnrolmentId { get; set; }
    						public bool ShouldSerializeAadhaarEnrolmentId()
    						{
    						   if (string.IsNullOrEmpty(AadhaarEnrolmentId))
    							return false;
    						   else
    							return true;
    						 }
    						
    						/// <summary>
    						/// PreviouslyFiledForThisAY is always written, while the _139_8A
    						/// variant below is dropped when empty. Both are plain strings, and
    						/// nothing here ties their values together.
    						/// </summary>
    						public String PreviouslyFiledForThisAY { get; set; }
    						
    						
    						public String PreviouslyFiledForThisAY_139_8A { get; set; }
    						public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
    						{
    						   if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
    							return false;
    						   else
    							return true;
    						 }
    						
    						/// <summary>
    						/// NullValueHandling.Ignore drops this key only when the reference is
    						/// null. An Applicable_139_8AJson whose fields are all empty is still
    						/// written as an object, with its empty optional fields omitted by
    						/// their own methods.
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public Applicable_139_8AJson Applicable_139_8A { get; set; }
    						/// <summary>
    						/// LaidOutIn_139_8A and ITRFormUpdatingInc are plain strings with no
    						/// omission rule. Nothing here links them to whether Applicable_139_8A
    						/// or UpdatingInc is set.
    						/// </summary>
    						public String LaidOutIn_139_8A { get; set; }
    						
    						public String ITRFormUpdatingInc { get; set; }
    						
    						/// <summary>
    						/// A null UpdatingInc omits the whole nested object, including the
    						/// reason list, the notice date and DIN.
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public UpdatingIncJson UpdatingInc { get; set; }
    						
    						public String UpdatedReturnDuringPeriod { get; set; }
    						
    						/// <summary>
    						/// This is the entry point to a three-level nesting:
    						/// RetrntoRedCarriedFLJson holds UDYearJson, which holds the per-year
    						/// list. A null at any level with the Ignore attribute omits everything
    						/// below it.
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
    						
    						/// <summary>
    						/// The initializer runs in the constructor, so a new instance writes
    						/// "2021" unless changed. During deserialization a JSON value
    						/// overwrites it, and a missing key leaves "2021" in place.
    						/// </summary>
    						public String AssessmentYear { get; set; } = "2021";
    					
    							public partial class UpdatingIncJson
    						{
    							
    							/// <summary>
    							/// The type of this list is nested inside UpdatingIncJson, so
    							/// outside code must name it through the containing classes.
    							/// </summary>
    							public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
    							
    							public String DateofNotice { get; set; }
    							/// <summary>
    							/// The notice date and DIN below are each omitted on their own when
    							/// null or "", independent of whether the reason list has entries.
    							/// </summary>
    							public bool ShouldSerializeDateofNotice()
    							{
    							   if (string.IsNullOrEmpty(DateofNotice))
    								return false;
    							   else
    								return true;
    							 }
    							
    							public String DIN { get; set; }
    							public bool ShouldSerializeDIN()
    							{
    							   if (string.IsNullOrEmpty(DIN))
    								return false;
    							   else
    								return true;
    							 }
    							
    					
    						public partial class ReasonsForUpdatingIncDtlsJson
    						{
    							
    							/// <summary>
    							/// Each reason is a separate object in the array holding one
    							/// string, not a bare string array.
    							/// </summary>
    							public String ReasonsForUpdatingIncome { get; set; }
    					
    						}
    						}
    						public partial class RetrntoRedCarriedFLJson
    						{
    							
    							/// <summary>
    							/// UnabsorbedDepreciation is always written, while its year
    							/// breakdown UDYear is dropped only when null.
    							/// </summary>
    							public String UnabsorbedDepreciation { get; set; }
    							
    							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    							public UDYearJson UDYear { get; set; }
    							
    					
    						public partial class UDYearJson
    						{
    							
    							/// <summary>
    							/// A null list is omitted. An empty list is not null, so it is
    							/// written as an empty array.
    							/// </summary>
    							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    							public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
    					
    					public partial class UnabsorbedDepreciationYearDtlsJson
    					{
    						
    						public String UnabsorbedDepreciationYear { get; set; }
    						
    						
    						public String ReturnFiledEffectFlg { get; set; }
    						/// <summary>
    						/// The flag is dropped when null or "". UnabsorbedDepreciationYear and
    						/// ReturnType have no such check and always appear.
    						/// </summary>
    						public bool ShouldSerializeReturnFiledEffectFlg()
    						{
    						   if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String ReturnType { get; set; }
    
    					}
    	
    						}
    						}
    	
    						public partial class Applicable_139_8AJson
    						{
    							
    							public String ITRForm { get; set; }
    							/// <summary>
    							/// Only ITRForm is optional here. AcknowledgementNo and
    							/// OrigRetFiledDate are written even when empty.
    							/// </summary>
    							public bool ShouldSerializeITRForm()
    							{
    							   if (string.IsNullOrEmpty(ITRForm))
    								return false;
    							   else
    								return true;
    							 }
    							
    							public String AcknowledgementNo { get; set; }
    							
    							public String OrigRetFiledDate { get; set; }
    					
    						}
    						}
    					
    							public partial class Parta_GEN2JSon
    					{
    						
    						/// <summary>
    						/// Both sub-objects carry Ignore, so a Parta_GEN2JSon with neither set
    						/// serializes to an empty object.
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public AuditinfoJSon AuditInfo { get; set; }
    						
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public NatofbusJSon NatOfBus { get; set; }
    					
    						}
    	
    						public partial class AuditinfoJSon
    					{
    						
    						/// <summary>
    						/// LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg
    						/// have no omission rule and are always written. Most of the other
    						/// string fields in this class are dropped when null or "".
    						/// </summary>
    						public String LiableSec44AAflg { get; set; }
    						
    						public String IncDclrdUs { get; set; }
    						
    						public String TotalSalesExcOneCr { get; set; }
    						/// <summary>
    						/// These are held as strings rather than numbers, so an amount given as
    						/// "0" is non-empty and is still written.
    						/// </summary>
    						public bool ShouldSerializeTotalSalesExcOneCr()
    						{
    						   if (string.IsNullOrEmpty(TotalSalesExcOneCr))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AgrOFAllAmtsRcvd { get; set; }
    						public bool ShouldSerializeAgrOFAllAmtsRcvd()
    						{
    						   if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AgrOFAllPayMade { get; set; }
    						public bool ShouldSerializeAgrOFAllPayMade()
    						{
    						   if (string.IsNullOrEmpty(AgrOFAllPayMade))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String LiableSec44ABflg { get; set; }
    						
    						/// <summary>
    						/// The auditor and audit-firm fields each have an independent test.
    						/// Filling only the firm fields writes those keys and omits the
    						/// individual auditor keys, with no check for consistency between them.
    						/// </summary>
    						public String AuditAccountantFlg { get; set; }
    						public bool ShouldSerializeAuditAccountantFlg()
    						{
    						   if (string.IsNullOrEmpty(AuditAccountantFlg))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AuditReportFurnishDate { get; set; }
    						public bool ShouldSerializeAuditReportFurnishDate()
    						{
    						   if (string.IsNullOrEmpty(AuditReportFurnishDate))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AuditorName { get; set; }
    						public bool ShouldSerializeAuditorName()
    						{
    						   if (string.IsNullOrEmpty(AuditorName))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AuditorMemNo { get; set; }
    						public bool ShouldSerializeAuditorMemNo()
    						{
    						   if (string.IsNullOrEmpty(AuditorMemNo))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AudFrmName { get; set; }
    						public bool ShouldSerializeAudFrmName()
    						{
    						   if (string.IsNullOrEmpty(AudFrmName))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AudFrmRegNo { get; set; }
    						public bool ShouldSerializeAudFrmRegNo()
    						{
    						   if (string.IsNullOrEmpty(AudFrmRegNo))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AudFrmPAN { get; set; }
    						public bool ShouldSerializeAudFrmPAN()
    						{
    						   if (string.IsNullOrEmpty(AudFrmPAN))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AudFrmAadhaar { get; set; }
    						public bool ShouldSerializeAudFrmAadhaar()
    						{
    						   if (string.IsNullOrEmpty(AudFrmAadhaar))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AuditDate { get; set; }
    						/// <summary>
    						/// AuditDate is a string, and only its emptiness is tested. The date
    						/// format is whatever the caller stored.
    						/// </summary>
    						public bool ShouldSerializeAuditDate()
    						{
    						   if (string.IsNullOrEmpty(AuditDate))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String LiableSec92Eflg { get; set; }
    						
    						public String AccountAuditFlag { get; set; }
    						public bool ShouldSerializeAccountAuditFlag()
    						{
    						   if (string.IsNullOrEmpty(AccountAuditFlag))
    							return false;
    						   else
    							return true;
    						 }
    						
    						/// <summary>
    						/// These three members are dropped when null. An empty AuditDetails or
    						/// AuditReportDetails list is not null and is written as [].
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public AuditDetails92EJSon AuditDetails92E { get; set; }
    						
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public List<AuditdetailJSon> AuditDetails { get; set; }
    						
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
    
    				
    					}
    	
    						public partial class AuditDetails92EJSon
    					{
    						
    						/// <summary>
    						/// DateOfAudit here is always written. The same-named property in
    						/// AuditReportDetailsJSon is dropped when empty, and the one in
    						/// AuditdetailJSon is always written.
    						/// </summary>
    						public String DateOfAudit { get; set; }
    
    				
    					}
    	
    						public partial class AuditReportDetailsJSon
    					{
    						
    						/// <summary>
    						/// AuditReportAct, AuditedSection and OthAuditDtlsOthThanITAct are
    						/// always written. AuditReportActOthers, OtherITActFlag and DateOfAudit
    						/// are dropped when empty.
    						/// </summary>
    						public String AuditReportAct { get; set; }
    						
    						
    						public String AuditReportActOthers { get; set; }
    						public bool ShouldSerializeAuditReportActOthers()
    						{
    						   if (string.IsNullOrEmpty(AuditReportActOthers))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String AuditedSection { get; set; }
    						
    						
    						public String OtherITActFlag { get; set; }
    						public bool ShouldSerializeOtherITActFlag()
    						{
    						   if (string.IsNullOrEmpty(OtherITActFlag))
    							return false;
    						   else
    							return true;
    						 }
    						
    						
    						public String OthAuditDtlsOthThanITAct { get; set; }
    						
    						
    						public String DateOfAudit { get; set; }
    						public bool ShouldSerializeDateOfAudit()
    						{
    						   if (string.IsNullOrEmpty(DateOfAudit))
    							return false;
    						   else
    							return true;
    						 }
    						
    
    				
    					}
    	
    						public partial class AuditdetailJSon
    					{
    						
    						public String AuditedSection { get; set; }
    						
    						public String AuditFlag { get; set; }
    						
    						public String OthAuditDtls { get; set; }
    						/// <summary>
    						/// Only OthAuditDtls is optional in this class. AuditedSection,
    						/// AuditFlag and DateOfAudit appear even when null.
    						/// </summary>
    						public bool ShouldSerializeOthAuditDtls()
    						{
    						   if (string.IsNullOrEmpty(OthAuditDtls))
    							return false;
    						   else
    							return true;
    						 }
    						
    						public String DateOfAudit { get; set; }
    
    				
    					}
    	
    						public partial class NatofbusJSon
    					{
    						
    						/// <summary>
    						/// Each element carries a Code, which is always written, plus an
    						/// optional trade name and description.
    						/// </summary>
    						public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
    
    				
    					}
    	
    						public partial class NatureofbusinessJSon
    					{
    																	
    						public String Code { get; set; }
    																
    						
    						public String TradeName1 { get; set; }
    						/// <summary>
    						/// TradeName1 and Description are omitted independently when null or
    						/// "", so an element may carry just Code.
    						/// </summary>
    						public bool ShouldSerializeTradeName1()
    						{
    						   if (string.IsNullOrEmpty(TradeName1))
    							return false;
    						   else
    							return true;
    						 }
    						
    						
    						public String Description { get; set; }
    						public bool ShouldSerializeDescription()
    						{
    						   if (string.IsNullOrEmpty(Description))
    							return false;
    						   else
    							return true;
    						 }
    						
    
    				
    					}
    	
    						public partial class PARTA_BSJSon
    					{
    						
    						/// <summary>
    						/// FundSrc and FundApply lack the Ignore attribute, unlike
    						/// NoBooksOfAccBS, so when null they follow the serializer settings
    						/// instead of being dropped.
    						/// </summary>
    						public FundSrcJSon FundSrc { get; set; }
    						
    						public FundapplyJSon FundApply { get; set; }
    						
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
    					
    						}
    	
    						public partial class FundSrcJSon
    					{
    						
    						public PropfundJSon PropFund { get; set; }
    						
    						public LoanfundsJSon LoanFunds { get; set; }
    						
    						/// <summary>
    						/// All numeric fields in the balance-sheet classes are long with no
    						/// ShouldSerialize, so each is written, defaulting to 0 when unset.
    						/// </summary>
    						public long DeferredTax { get; set; }
    						
    						public AdvancesJson Advances { get; set; }
    						
    						/// <summary>
    						/// TotFundSrc is stored, not computed. Nothing here adds PropFund,
    						/// LoanFunds, DeferredTax and Advances, so the caller must assign a
    						/// total that matches.
    						/// </summary>
    						public long TotFundSrc { get; set; }
    					
    							public partial class AdvancesJson
    						{
    							
    							/// <summary>
    							/// Likewise, TotalAdvances is independent of FromPrsn and
    							/// FromOthers. For example, setting 100 and 50 leaves TotalAdvances
    							/// at 0 unless 150 is assigned.
    							/// </summary>
    							public long FromPrsn { get; set; }
    							
    							public long FromOthers { get; set; }
    							
    							public long TotalAdvances { get; set; }
    							
    					
    						}
    					}
    	
    						public partial class PropfundJSon
    					{
    						
    						public long PropCap { get; set; }
    						
    						public ResrnsurpJSon ResrNSurp { get; set; }
    						
    						public long TotPropFund { get; set; }
    
    				
    					}
    	
    						public partial class ResrnsurpJSon
    					{
    						
    						public long RevResr { get; set; }
    						
    						public long CapResr { get; set; }
    						
    						public long StatResr { get; set; }
    						
    						public long OthResr { get; set; }
    						
    						/// <summary>
    						/// TotResrNSurp is not derived from the four reserve fields above it.
    						/// </summary>
    						public long TotResrNSurp { get; set; }
    
    				
    					}
    	
    						public partial class LoanfundsJSon
    					{
    						
    						/// <summary>
    						/// SecrLoan and UnsecrLoan are different classes, although both carry
    						/// FrmBank and FrmOthrs. Their totals use different key names,
    						/// TotRupeeLoan and TotUnSecrLoan.
    						/// </summary>
    						public SecrloanJSon SecrLoan { get; set; }
    						
    						public UnsecrloanJSon UnsecrLoan { get; set; }
    						
    						public long TotLoanFund { get; set; }
    
    				
    					}
    	
    						public partial class SecrloanJSon
    					{
    						
    						public long ForeignCurrLoan { get; set; }
    						
    						public RupeeloanJSon RupeeLoan { get; set; }
    						
    						public long TotSecrLoan { get; set; }
    
    				
    					}
    	
    						public partial class RupeeloanJSon
    					{
    						
    						public long FrmBank { get; set; }
    						
    						public long FrmOthrs { get; set; }
    						
    						public long TotRupeeLoan { get; set; }
    
    				
    					}
    	
    						public partial class UnsecrloanJSon
    					{
    						
    						public long FrmBank { get; set; }
    						
    						public long FrmOthrs { get; set; }
    						
    						public long TotUnSecrLoan { get; set; }
    
    				
    					}
    	
    						public partial class FundapplyJSon
    					{
    						
    						public FixedassetJSon FixedAsset { get; set; }
    						
    						public InvestmentsJSon Investments { get; set; }
    						
    						public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }
    						
    						public MiscadjustJSon MiscAdjust { get; set; }
    						
    						/// <summary>
    						/// TotFundApply is a stored value like TotFundSrc. No check here that
    						/// the two sides match.
    						/// </summary>
    						public long TotFundApply { get; set; }
    
    				
    					}
    	
    						public partial class FixedassetJSon
    					{
    						
    						public long GrossBlock { get; set; }
    						
    						public long Depreciation { get; set; }
    						
    						/// <summary>
    						/// NetBlock is assigned directly. GrossBlock and Depreciation are not
    						/// used to compute it.
    						/// </summary>
    						public long NetBlock { get; set; }
    						
    						public long CapWrkProg { get; set; }
    						
    						public long TotFixedAsset { get; set; }
    
    				
    					}
    	
    						public partial class InvestmentsJSon
    					{
    						
    						/// <summary>
    						/// LongterminvJson and TradeinvJSon sit at the same nesting level as
    						/// InvestmentsJSon, not inside it, so they are referenced by their
    						/// plain names within ITRJSon.
    						/// </summary>
    						public LongterminvJson LongTermInv { get; set; }
    						
    						public TradeinvJSon TradeInv { get; set; }
    						
    						public long TotInvestments { get; set; }
    					}
    					
    							public partial class LongterminvJson
    						{
    							
    							public long GovtOthSecQuoted { get; set; }
    							
    							public long GovOthSecUnQoted { get; set; }
    							
    							public long TotLongTermInv { get; set; }
    							
    					
    						}
    						public partial class TradeinvJSon
    						{
    							
    							public long EquityShares { get; set; }
    							
    							public long PreferShares { get; set; }
    							
    							public long Debenture { get; set; }
    							
    							public long TotTradeInv { get; set; }
    							
    					
    						}
    	
    						public partial class CurrassetloanadvJSon
    					{
    						
    						public CurrassetJSon CurrAsset { get; set; }
    						
    						public LoanadvJSon LoanAdv { get; set; }
    						
    						public long TotCurrAssetLoanAdv { get; set; }
    						
    						public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }
    						
    						/// <summary>
    						/// NetCurrAsset is stored alongside TotCurrAssetLoanAdv and
    						/// CurrLiabilitiesProv, and is not computed from them.
    						/// </summary>
    						public long NetCurrAsset { get; set; }
    					}
    					
    							public partial class CurrassetJSon
    						{
    							
    							/// <summary>
    							/// Inventories and CashOrBankBal are object references without
    							/// Ignore. Unset ones follow the serializer's null handling, while
    							/// the long fields beside them write 0.
    							/// </summary>
    							public InventoriesJSon Inventories { get; set; }
    							
    							public long SndryDebtors { get; set; }
    							
    							public CashorbankbalJSon CashOrBankBal { get; set; }
    							
    							public long OthCurrAsset { get; set; }
    							
    							public long TotCurrAsset { get; set; }
    							
    					
    						}
    						public partial class InventoriesJSon
    						{
    							
    							public long StoresConsumables { get; set; }
    							
    							public long RawMatl { get; set; }
    							
    							public long StkInProcess { get; set; }
    							
    							public long FinOrTradGood { get; set; }
    							
    							public long TotInventries { get; set; }
    							
    					
    						}
    						public partial class CashorbankbalJSon
    						{
    							
    							public long CashinHand { get; set; }
    							
    							public long BankBal { get; set; }
    							
    							public long TotCashOrBankBal { get; set; }
    							
    					
    						}
    						public partial class LoanadvJSon
    						{
    							
    							public long AdvRecoverable { get; set; }
    							
    							public long Deposits { get; set; }
    							
    							public long BalWithRevAuth { get; set; }
    							
    							public long TotLoanAdv { get; set; }
    							
    					
    						}
    						public partial class CurrliabilitiesprovJSon
    						{
    							
    							public CurrliabilitiesJSon CurrLiabilities { get; set; }
    							
    							public ProvisionsJSon Provisions { get; set; }
    							
    							/// <summary>
    							/// The liabilities and provisions totals are each stored, and
    							/// nothing here sums the nested objects into them.
    							/// </summary>
    							public long TotCurrLiabilitiesProvision { get; set; }
    							
    					
    						}
    						public partial class CurrliabilitiesJSon
    						{
    							
    							public long SundryCred { get; set; }
    							
    							public long LiabForLeasedAsset { get; set; }
    							
    							public long AccrIntonLeasedAsset { get; set; }
    							
    							public long AccrIntNotDue { get; set; }
    							
    							public long TotCurrLiabilities { get; set; }
    							
    					
    						}
    						public partial class ProvisionsJSon
    						{
    							
    							public long ITProvision { get; set; }
    							
    							public long ELSuperAnnGratProvision { get; set; }
    							
    							public long OthProvision { get; set; }
    							
    							public long TotProvisions { get; set; }
    							
    					
    						}
    	
    						public partial class MiscadjustJSon
    					{
    						
    						public long MiscExpndr { get; set; }
    						
    						public long DefTaxAsset { get; set; }
    						
    						public long AccumaltedLosses { get; set; }
    						
    						public long TotMiscAdjust { get; set; }
    
    				
    					}
    	
    						public partial class NobooksofaccbsJSon
    					{
    						
    						/// <summary>
    						/// NobooksofaccbsJSon is reached only through
    						/// PARTA_BSJSon.NoBooksOfAccBS, which is omitted when null. Once
    						/// present, all four amounts are written, including zeros.
    						/// </summary>
    						public long TotSundryDbtAmt { get; set; }
    						
    						public long TotSundryCrdAmt { get; set; }
    						
    						public long TotStkInTradAmt { get; set; }
    						
    						public long CashBalAmt { get; set; }
    
    				
    					}
    					
    					public partial class ManufacturingaccountJSon
    					{
    						
    						/// <summary>
    						/// Opening inventory and closing stock are separate objects.
    						/// CostOfGoodsPrdcd is stored, not derived from them.
    						/// </summary>
    						public OpeninginventoryJSon OpeningInventory { get; set; }
    						
    						public ClosingstockJSon ClosingStock { get; set; }
    						
    						public long CostOfGoodsPrdcd { get; set; }
    				
    					}
    					
    					public partial class OpeninginventoryJSon
    					{
    						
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
    						
    						/// <summary>
    						/// TotalFactoryOverheads and TotalDebtsManfctrngAcc are plain stored
    						/// values. The expense lines above are not added into them here.
    						/// </summary>
    						public long TotalFactoryOverheads { get; set; }
    						
    						public long TotalDebtsManfctrngAcc { get; set; }
    				
    					}
    					
    					public partial class ClosingstockJSon
    					{
    						
    						public long ClsngStckRawMaterial { get; set; }
    						
    						public long ClsngStckWrkInPrgrs { get; set; }
    						
    						public long ClsngStckTotal { get; set; }
    				
    					}
    					
    					public partial class TradingaccountJSon
    					{
    						
    						public long SaleOfGoods { get; set; }
    						
    						public long SaleOfServices { get; set; }
    						
    						/// <summary>
    						/// These two lists have Ignore and are dropped when null. Element types
    						/// OtheroperatingrevenuedtlJSon and OtherincdtlJSon are declared
    						/// elsewhere.
    						/// </summary>
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
    						
    						public long OperatingRevenueTotal { get; set; }
    						
    						public long SalesGrossReceiptsTotal { get; set; }
    						
    						public long GrossRcptFromProfession { get; set; }
    						
    						/// <summary>
    						/// This property and DutyTaxPayJson.ExciseCustomsVAT share the key name
    						/// ExciseCustomsVAT but use different nested classes with different
    						/// fields. The JSON shape under that key depends on which parent holds
    						/// it.
    						/// </summary>
    						public ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }
    						
    						public long TotRevenueFrmOperations { get; set; }
    						
    						public long ClsngStckOfFinishedStcks { get; set; }
    						
    						/// <summary>
    						/// TardingAccTotCred is written under exactly this key, so changing the
    						/// property name changes the JSON key.
    						/// </summary>
    						public long TardingAccTotCred { get; set; }
    						
    						public long OpngStckOfFinishedStcks { get; set; }
    						
    						public long Purchases { get; set; }
    						
    						public long DirectExpenses { get; set; }
    						
    						public long CarriageInward { get; set; }
    						
    						public long PowerAndFuel { get; set; }
    						
    						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    						public List<OtherincdtlJSon> OtherIncDtls { get; set; }
    						
    						public long DirectExpensesTotal { get; set; }
    						
    						public DutyTaxPayJson DutyTaxPay { get; set; }
    						
    						public long GoodsCostPrdcdFrmMA { get; set; }
    						
    						public long GrossProfitFrmBusProf { get; set; }
    						
    						/// <summary>
    						/// Intraday turnover and income are separate stored values, written as
    						/// 0 when unset.
    						/// </summary>
    						public long TurnoverIntradayTrd { get; set; }
    						
    						public long IncomeIntradayTrd { get; set; }
    					
    						public partial class ExciseCustomsVATTradingJson
    						{
    							
    							/// <summary>
    							/// This class is nested inside TradingaccountJSon.
    							/// TotExciseCustomsVAT is not computed from the duty fields above
    							/// it.
    							/// </summary>
    							public long UnionExciseDuty { get; set; }
    							
    							public long ServiceTax { get; set; }
    							
    							public long VATorSaleTax { get; set; }
    							
    							public long CentralGoodServiceTax { get; set; }
    							
    							public long StateGoodServiceTax { get; set; }
    							
    							public long IntegratedGoodServiceTax { get; set; }
    							
    							public long UnionTerrGoodServiceTax { get; set; }
    							
    							public long OthDutyTaxCess { get; set; }
    							
    							public long TotExciseCustomsVAT { get; set; }
    					}
    					}
    					
    				public partial class DutyTaxPayJson
    				{
    					
    					/// <summary>
    					/// DutyTaxPayJson holds only this one object, and its nested class differs
    					/// from the one used by TradingaccountJSon.
    					/// </summary>
    					public ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }
    				
    				public partial class ExciseCustomsVATDutyTaxPayJson
    				{
    					
    					/// <summary>
    					/// All six duties are long with no omission rule, so every key is written,
    					/// using 0 when unset.
    					/// </summary>
    					public long CustomDuty { get; set; }
    					
    					public long CounterVailDuty { get; set; }
    					
    					public long SplAddDuty { get; set; }
    					
    					public long UnionExciseDuty { get; set; }
    					
    					public long ServiceTax { get; set; }
    					
    					public long VATorSaleTax { get; set; }
    			
    		}
    		}
     		}
    		}
    }
