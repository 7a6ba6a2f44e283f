/*
 * Nested plain classes mirror a JSON document tree. Json.NET reads it into them and writes them
 * back out. Parent classes hold child objects or lists, and leaf classes hold string and long
 * values. When writing, Json.NET looks for a public bool method named ShouldSerialize plus the
 * property name and calls it per instance; here those methods drop a key whose string is null or
 * empty or whose long is zero. Members marked NullValueHandling.Include are written as JSON null
 * when unset, whatever the serializer settings say. The classes share no state and need no call
 * order: a caller fills the tree and hands the root to the serializer.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
namespace BriteRex.API21
{
	public partial class ITR3_25MainJson
	{
		public partial class ITRJSon
		{
			public partial class FilingstatusJSon
			{
				public string SebiRegnNo { get; set;
				}
				/// <summary>
				/// Json.NET finds this method by its name and calls it before writing SebiRegnNo.
				/// Null or "" returns false and the key is left out, while " " is non-empty and is
				/// written. The method has no effect on reading, so an omitted key deserializes
				/// back to null, not "".
				/// </summary>
				public bool ShouldSerializeSebiRegnNo()
				{
					if (String.IsNullOrEmpty(SebiRegnNo))
						return false;
					else
						return true;
				}
				/// <summary>
				/// With no ShouldSerialize partner, a null value follows the serializer's
				/// NullValueHandling setting, and "" is always written as an empty string.
				/// </summary>
				public string ItrFilingDueDate { get; set;
				}
				/// <summary>
				/// Include makes the key always appear: a null LEIDtls is written as "LEIDtls":
				/// null even under settings that ignore nulls.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public LEIDtlsJson LEIDtls { get; set; }
				/// <summary>
				/// The long amount has no guard and cannot be null, so it is always written, with 0
				/// written as 0.
				/// </summary>
				public class clauseiv7provisio139iTypeJson
				{
					public string clauseiv7provisio139iNature { get; set;
					}
					public long clauseiv7provisio139iAmount { get; set;
					}
				}
				/// <summary>
				/// Both members are dropped when empty, so an instance whose two strings are null
				/// serializes as {}. This differs from a null LEIDtls on the parent, which is
				/// written as null.
				/// </summary>
				public class LEIDtlsJson
				{
					public string LEINumber { get; set;
					}
					/// <summary>
					/// Same rule as SebiRegnNo: null or "" omits LEINumber from the output.
					/// </summary>
					public bool ShouldSerializeLEINumber()
					{
						if (String.IsNullOrEmpty(LEINumber))
							return false;
						else
							return true;
					}
					public string ValidUptoDate { get; set;
					}
					/// <summary>
					/// Follows the same empty-string rule as LEINumber; the value is kept as text
					/// and no date parsing or format check is done here.
					/// </summary>
					public bool ShouldSerializeValidUptoDate()
					{
						if (String.IsNullOrEmpty(ValidUptoDate))
							return false;
						else
							return true;
					}
				}
			}
			public class JurisdictionresprevyrJSon
			{
				/// <summary>
				/// Include writes a null list as "JurisdictionResPrevYrDtls": null, whereas an
				/// empty list is written as []. The two forms are distinct in the output.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
			}
			/// <summary>
			/// Neither string has a ShouldSerialize partner, so both keys are written whenever an
			/// element exists; nulls follow the serializer settings.
			/// </summary>
			public class JurisdictionresprevyrdtlsJSon
			{
				public string JurisdictionResidence { get; set;
				}
				public string TIN { get; set;
				}
			}
			/// <summary>
			/// RepName and RepAddress are always emitted. RepCapacity, RepPAN and RepAadhaar each
			/// disappear from the output when null or empty.
			/// </summary>
			public class AssesseeRepJSon
			{
				public string RepName { get; set;
				}
				public string RepCapacity { get; set;
				}
				public bool ShouldSerializeRepCapacity()
				{
					if (String.IsNullOrEmpty(RepCapacity))
						return false;
					else
						return true;
				}
				public string RepAddress { get; set;
				}
				public string RepPAN { get; set;
				}
				/// <summary>
				/// For example, RepPAN = "" omits the key, and reading that JSON back leaves RepPAN
				/// null. An empty and a null value therefore end up equal after a round trip.
				/// </summary>
				public bool ShouldSerializeRepPAN()
				{
					if (String.IsNullOrEmpty(RepPAN))
						return false;
					else
						return true;
				}
				public string RepAadhaar { get; set;
				}
				public bool ShouldSerializeRepAadhaar()
				{
					if (String.IsNullOrEmpty(RepAadhaar))
						return false;
					else
						return true;
				}
			}
			public class CompDirectorPrvYrJSon
			{
				/// <summary>
				/// Include makes a null list appear as null rather than being dropped; an empty
				/// list serializes as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<CompDirectorPrvYrDtlsJSon> CompDirectorPrvYrDtls { get; set; }
			}
			/// <summary>
			/// NameOfCompany, CompanyType and SharesTypes are always written, while PAN and DIN are
			/// left out when null or empty.
			/// </summary>
			public class CompDirectorPrvYrDtlsJSon
			{
				public string NameOfCompany { get; set;
				}
				public string CompanyType { get; set;
				}
				public string PAN { get; set;
				}
				public bool ShouldSerializePAN()
				{
					if (String.IsNullOrEmpty(PAN))
						return false;
					else
						return true;
				}
				public string SharesTypes { get; set;
				}
				public string DIN { get; set;
				}
				public bool ShouldSerializeDIN()
				{
					if (String.IsNullOrEmpty(DIN))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// A null PartnerInFirmDtls is written as null because of Include.
			/// </summary>
			public class PartnerinfirmJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
			}
			/// <summary>
			/// Unlike the director entries, PAN here has no ShouldSerialize partner, so the key is
			/// written even when empty.
			/// </summary>
			public class PartnerinfirmdtlJSon
			{
				public string NameOfFirm { get; set;
				}
				public string PAN { get; set;
				}
			}
			public class HeldunlistedeqshrpryrJSon
			{
				/// <summary>
				/// Include forces a null list to be written as null rather than omitted.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
			}
			/// <summary>
			/// The opening and closing balance longs are always written, even at 0. The
			/// acquisition, price and transfer longs are omitted when exactly 0. Nothing checks
			/// that closing equals opening plus acquired minus transferred.
			/// </summary>
			public class HeldunlistedeqshrpryrdtlJSon
			{
				public string NameOfCompany { get; set;
				}
				public string CompanyType { get; set;
				}
				public string PAN { get; set;
				}
				public bool ShouldSerializePAN()
				{
					if (String.IsNullOrEmpty(PAN))
						return false;
					else
						return true;
				}
				public long OpngBalNumberOfShares { get; set;
				}
				public long OpngBalCostOfAcquisition { get; set;
				}
				public long ShrAcqDurYrNumberOfShares { get; set;
				}
				/// <summary>
				/// Only equality with zero is tested: 0 omits the key, while 500 or -1 are both
				/// written. On reading, a missing key leaves the long at 0, so zero values survive
				/// a round trip unchanged.
				/// </summary>
				public bool ShouldSerializeShrAcqDurYrNumberOfShares()
				{
					if (this.ShrAcqDurYrNumberOfShares == 0x0)
						return false;
					else
						return true;
				}
				public string DateOfSubscrPurchase { get; set;
				}
				public bool ShouldSerializeDateOfSubscrPurchase()
				{
					if (String.IsNullOrEmpty(DateOfSubscrPurchase))
						return false;
					else
						return true;
				}
				public long FaceValuePerShare { get; set;
				}
				/// <summary>
				/// FaceValuePerShare = 0 drops the key. Any nonzero value, including a negative
				/// one, is written as given.
				/// </summary>
				public bool ShouldSerializeFaceValuePerShare()
				{
					if (this.FaceValuePerShare == 0x0)
						return false;
					else
						return true;
				}
				public long IssuePricePerShare { get; set;
				}
				public bool ShouldSerializeIssuePricePerShare()
				{
					if (this.IssuePricePerShare == 0x0)
						return false;
					else
						return true;
				}
				public long PurchasePricePerShare { get; set;
				}
				public bool ShouldSerializePurchasePricePerShare()
				{
					if (this.PurchasePricePerShare == 0x0)
						return false;
					else
						return true;
				}
				public long ShrTrnfNumberOfShares { get; set;
				}
				/// <summary>
				/// Transfer count and sale consideration are checked separately, so a nonzero count
				/// with a zero consideration writes only the count.
				/// </summary>
				public bool ShouldSerializeShrTrnfNumberOfShares()
				{
					if (this.ShrTrnfNumberOfShares == 0x0)
						return false;
					else
						return true;
				}
				public long ShrTrnfSaleConsideration { get; set;
				}
				public bool ShouldSerializeShrTrnfSaleConsideration()
				{
					if (this.ShrTrnfSaleConsideration == 0x0)
						return false;
					else
						return true;
				}
				public long ClsngBalNumberOfShares { get; set;
				}
				public long ClsngBalCostOfAcquisition { get; set;
				}
			}
			public class Parta_GEN2JSon
			{
				/// <summary>
				/// Both child objects carry Include, so each key is present as null when unset.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public AuditinfoJSon AuditInfo { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public NatofbusJSon NatOfBus { get; set; }
			}
			/// <summary>
			/// LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg have no
			/// ShouldSerialize partner and are always written. Most other strings here are dropped
			/// when null or empty.
			/// </summary>
			public class AuditinfoJSon
			{
				public string LiableSec44AAflg { get; set;
				}
				public string IncDclrdUs { get; set;
				}
				public string TotalSalesExcOneCr { get; set;
				}
				public bool ShouldSerializeTotalSalesExcOneCr()
				{
					if (String.IsNullOrEmpty(TotalSalesExcOneCr))
						return false;
					else
						return true;
				}
				public string AgrOFAllAmtsRcvd { get; set;
				}
				public bool ShouldSerializeAgrOFAllAmtsRcvd()
				{
					if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
						return false;
					else
						return true;
				}
				public string AgrOFAllPayMade { get; set;
				}
				public bool ShouldSerializeAgrOFAllPayMade()
				{
					if (String.IsNullOrEmpty(AgrOFAllPayMade))
						return false;
					else
						return true;
				}
				public string LiableSec44ABflg { get; set;
				}
				/// <summary>
				/// Include writes a null Cndnfor44AB as "Cndnfor44AB": null, while "" is written as
				/// an empty string.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public string Cndnfor44AB { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public BiiDetailsJSon BiiDetails { get; set; }
				public string AuditAccountantFlg { get; set;
				}
				public bool ShouldSerializeAuditAccountantFlg()
				{
					if (String.IsNullOrEmpty(AuditAccountantFlg))
						return false;
					else
						return true;
				}
				public string AuditReportFurnishDate { get; set;
				}
				public bool ShouldSerializeAuditReportFurnishDate()
				{
					if (String.IsNullOrEmpty(AuditReportFurnishDate))
						return false;
					else
						return true;
				}
				public string AuditorName { get; set;
				}
				public bool ShouldSerializeAuditorName()
				{
					if (String.IsNullOrEmpty(AuditorName))
						return false;
					else
						return true;
				}
				public string AuditorMemNo { get; set;
				}
				public bool ShouldSerializeAuditorMemNo()
				{
					if (String.IsNullOrEmpty(AuditorMemNo))
						return false;
					else
						return true;
				}
				public string AudFrmName { get; set;
				}
				public bool ShouldSerializeAudFrmName()
				{
					if (String.IsNullOrEmpty(AudFrmName))
						return false;
					else
						return true;
				}
				public string AudFrmRegNo { get; set;
				}
				public bool ShouldSerializeAudFrmRegNo()
				{
					if (String.IsNullOrEmpty(AudFrmRegNo))
						return false;
					else
						return true;
				}
				public string AudFrmPAN { get; set;
				}
				public bool ShouldSerializeAudFrmPAN()
				{
					if (String.IsNullOrEmpty(AudFrmPAN))
						return false;
					else
						return true;
				}
				public string AudFrmAadhaar { get; set;
				}
				public bool ShouldSerializeAudFrmAadhaar()
				{
					if (String.IsNullOrEmpty(AudFrmAadhaar))
						return false;
					else
						return true;
				}
				public string AuditDate { get; set;
				}
				public bool ShouldSerializeAuditDate()
				{
					if (String.IsNullOrEmpty(AuditDate))
						return false;
					else
						return true;
				}
				public long AckNum44AB { get; set;
				}
				/// <summary>
				/// An acknowledgement number of 0 omits AckNum44AB. Because the type is long, a
				/// missing key on read also yields 0.
				/// </summary>
				public bool ShouldSerializeAckNum44AB()
				{
					if (this.AckNum44AB == 0x0)
						return false;
					else
						return true;
				}
				public string UDIN { get; set;
				}
				public bool ShouldSerializeUDIN()
				{
					if (String.IsNullOrEmpty(UDIN))
						return false;
					else
						return true;
				}
				public string LiableSec92Eflg { get; set;
				}
				public string AccountAuditFlag { get; set;
				}
				public bool ShouldSerializeAccountAuditFlag()
				{
					if (String.IsNullOrEmpty(AccountAuditFlag))
						return false;
					else
						return true;
				}
				/// <summary>
				/// Include writes a null object as null. The two lists below behave the same way,
				/// and an empty list is written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public AuditDetails92EJSon AuditDetails92E { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<AuditdetailJSon> AuditDetails { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
				/// <summary>
				/// The JsonProperty names are needed because a C# identifier cannot begin with a
				/// digit. For example, the JSON key "44AD" maps to Us44AD in both directions. None
				/// of the four strings has a ShouldSerialize partner.
				/// </summary>
				public class BiiDetailsJSon
				{
					[JsonProperty("44AD")]
					public string Us44AD { get; set; }
					[JsonProperty("44ADA")]
					public string Us44ADA { get; set; }
					[JsonProperty("44AE")]
					public string Us44AE { get; set; }
					[JsonProperty("44BB")]
					public string Us44BB { get; set; }
				}
			}
			/// <summary>
			/// Each member is dropped when empty or zero, so an instance with DateOfAudit null and
			/// AckNum92E 0 serializes as {}.
			/// </summary>
			public class AuditDetails92EJSon
			{
				public string DateOfAudit { get; set;
				}
				public bool ShouldSerializeDateOfAudit()
				{
					if (String.IsNullOrEmpty(DateOfAudit))
						return false;
					else
						return true;
				}
				public long AckNum92E { get; set;
				}
				public bool ShouldSerializeAckNum92E()
				{
					if (this.AckNum92E == 0x0)
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// All six strings share the null-or-empty rule, so an element with every field unset
			/// is written as {} inside the list.
			/// </summary>
			public class AuditReportDetailsJSon
			{
				public string AuditReportAct { get; set;
				}
				public bool ShouldSerializeAuditReportAct()
				{
					if (String.IsNullOrEmpty(AuditReportAct))
						return false;
					else
						return true;
				}
				public string AuditReportActOthers { get; set;
				}
				public bool ShouldSerializeAuditReportActOthers()
				{
					if (String.IsNullOrEmpty(AuditReportActOthers))
						return false;
					else
						return true;
				}
				public string AuditedSection { get; set;
				}
				public bool ShouldSerializeAuditedSection()
				{
					if (String.IsNullOrEmpty(AuditedSection))
						return false;
					else
						return true;
				}
				public string OtherITActFlag { get; set;
				}
				public bool ShouldSerializeOtherITActFlag()
				{
					if (String.IsNullOrEmpty(OtherITActFlag))
						return false;
					else
						return true;
				}
				public string OthAuditDtlsOthThanITAct { get; set;
				}
				public bool ShouldSerializeOthAuditDtlsOthThanITAct()
				{
					if (String.IsNullOrEmpty(OthAuditDtlsOthThanITAct))
						return false;
					else
						return true;
				}
				public string DateOfAudit { get; set;
				}
				public bool ShouldSerializeDateOfAudit()
				{
					if (String.IsNullOrEmpty(DateOfAudit))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// The three string guards work as elsewhere. AckNumOth is omitted only when it equals
			/// 0.
			/// </summary>
			public class AuditdetailJSon
			{
				public string AuditedSection { get; set;
				}
				public bool ShouldSerializeAuditedSection()
				{
					if (String.IsNullOrEmpty(AuditedSection))
						return false;
					else
						return true;
				}
				public string AuditFlag { get; set;
				}
				public bool ShouldSerializeAuditFlag()
				{
					if (String.IsNullOrEmpty(AuditFlag))
						return false;
					else
						return true;
				}
				public string OthAuditDtls { get; set;
				}
				public bool ShouldSerializeOthAuditDtls()
				{
					if (String.IsNullOrEmpty(OthAuditDtls))
						return false;
					else
						return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public string DateOfAudit { get; set; }
				public bool ShouldSerializeDateOfAudit()
				{
					if (String.IsNullOrEmpty(DateOfAudit))
						return false;
					else
						return true;
				}
				public long AckNumOth { get; set;
				}
				public bool ShouldSerializeAckNumOth()
				{
					if (this.AckNumOth == 0x0)
						return false;
					else
						return true;
				}
			}
			public class NatofbusJSon
			{
				/// <summary>
				/// Include keeps the key present as null when the list is unset.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
			}
			/// <summary>
			/// Code is always written. TradeName1 and Description are omitted when null or empty.
			/// </summary>
			public class NatureofbusinessJSon
			{
				public string Code { get; set;
				}
				public string TradeName1 { get; set;
				}
				public bool ShouldSerializeTradeName1()
				{
					if (String.IsNullOrEmpty(TradeName1))
						return false;
					else
						return true;
				}
				public string Description { get; set;
				}
				public bool ShouldSerializeDescription()
				{
					if (String.IsNullOrEmpty(Description))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// FundSrc and FundApply have no attribute, so a null value follows the serializer's
			/// NullValueHandling. NoBooksOfAccBS is written as null regardless.
			/// </summary>
			public class PARTA_BSJSon
			{
				public FundSrcJSon FundSrc { get; set;
				}
				public FundapplyJSon FundApply { get; set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
			}
			/// <summary>
			/// Every long here is always written, including 0. TotFundSrc is stored as set: nothing
			/// in these classes adds PropFund, LoanFunds, DeferredTax and Advances to produce or
			/// check it.
			/// </summary>
			public class FundSrcJSon
			{
				public PropfundJSon PropFund { get; set;
				}
				public LoanfundsJSon LoanFunds { get; set;
				}
				public long DeferredTax { get; set;
				}
				public AdvancesJson Advances { get; set;

				}
				public long TotFundSrc { get; set;
				}
				/// <summary>
				/// The class is nested in FundSrcJSon, so code outside refers to it as
				/// FundSrcJSon.AdvancesJson. TotalAdvances is not derived from FromPrsn and
				/// FromOthers.
				/// </summary>
				public class AdvancesJson {
					public long FromPrsn { get; set;
					}
					public long FromOthers { get; set;
					}
					public long TotalAdvances { get; set;
					}
				}
			}
			/// <summary>
			/// TotPropFund is an independent value. With PropCap 40 and TotResrNSurp 60 it remains
			/// whatever the caller assigns, not 100.
			/// </summary>
			public class PropfundJSon
			{
				public long PropCap { get; set;
				}
				public ResrnsurpJSon ResrNSurp { get; set;
				}
				public long TotPropFund { get; set;
				}
			}
			public class ResrnsurpJSon
			{
				public long RevResr { get; set;
				}
				public long CapResr { get; set;
				}
				public long StatResr { get; set;
				}
				public long OthResr { get; set;
				}
				public long TotResrNSurp { get; set;
				}
			}
			public class LoanfundsJSon
			{
				public SecrloanJSon SecrLoan { get; set;
				}
				public UnsecrloanJSon UnsecrLoan { get; set;
				}
				public long TotLoanFund { get; set;
				}
			}
			/// <summary>
			/// RupeeLoan holds a separate object whose own total is likewise not summed into
			/// TotSecrLoan.
			/// </summary>
			public class SecrloanJSon
			{
				public long ForeignCurrLoan { get; set;
				}
				public RupeeloanJSon RupeeLoan { get; set;
				}
				public long TotSecrLoan { get; set;
				}
			}
			/// <summary>
			/// It has the same shape as UnsecrloanJSon but is a separate type with a different
			/// total key, TotRupeeLoan versus TotUnSecrLoan.
			/// </summary>
			public class RupeeloanJSon
			{
				public long FrmBank { get; set;
				}
				public long FrmOthrs { get; set;
				}
				public long TotRupeeLoan { get; set;
				}
			}
			public class UnsecrloanJSon
			{
				public long FrmBank { get; set;
				}
				public long FrmOthrs { get; set;
				}
				public long TotUnSecrLoan { get; set;
				}
			}
			/// <summary>
			/// Each child object has no attribute, so a null child follows the serializer's null
			/// setting, while TotFundApply is always written.
			/// </summary>
			public class FundapplyJSon
			{
				public FixedassetJSon FixedAsset { get; set;
				}
				public InvestmentsJSon Investments { get; set;
				}
				public CurrassetloanadvJSon CurrAssetLoanAdv { get; set;
				}
				public MiscadjustJSon MiscAdjust { get; set;
				}
				public long TotFundApply { get; set;
				}
			}
			/// <summary>
			/// NetBlock is stored as given; no code here subtracts Depreciation from GrossBlock.
			/// </summary>
			public class FixedassetJSon
			{
				public long GrossBlock { get; set;
				}
				public long Depreciation { get; set;
				}
				public long NetBlock { get; set;
				}
				public long CapWrkProg { get; set;
				}
				public long TotFixedAsset { get; set;
				}
			}
			public class InvestmentsJSon
			{
				public LongterminvJson LongTermInv { get; set;
				}
				public TradeinvJSon TradeInv { get; set;
				}
				public long TotInvestments { get; set;
				}
			}
			public class LongterminvJson
			{
				public long GovtOthSecQuoted { get; set;
				}
				public long GovOthSecUnQoted { get; set;
				}
				public long TotLongTermInv { get; set;
				}
			}
			public class TradeinvJSon
			{
				public long EquityShares { get; set;
				}
				public long PreferShares { get; set;
				}
				public long Debenture { get; set;
				}
				public long TotTradeInv { get; set;
				}
			}
			/// <summary>
			/// NetCurrAsset and TotCurrAssetLoanAdv are plain stored longs with no link to the
			/// child objects' totals.
			/// </summary>
			public class CurrassetloanadvJSon
			{
				public CurrassetJSon CurrAsset { get; set;
				}
				public LoanadvJSon LoanAdv { get; set;
				}
				public long TotCurrAssetLoanAdv { get; set;
				}
				public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set;
				}
				public long NetCurrAsset { get; set;
				}
			}
			public class CurrassetJSon
			{
				public InventoriesJSon Inventories { get; set;
				}
				public long SndryDebtors { get; set;
				}
				public CashorbankbalJSon CashOrBankBal { get; set;
				}
				public long OthCurrAsset { get; set;
				}
				public long TotCurrAsset { get; set;
				}
			}
			public class InventoriesJSon
			{
				public long StoresConsumables { get; set;
				}
				public long RawMatl { get; set;
				}
				public long StkInProcess { get; set;
				}
				public long FinOrTradGood { get; set;
				}
				public long TotInventries { get; set;
				}
			}
			public class CashorbankbalJSon
			{
				public long CashinHand { get; set;
				}
				public long BankBal { get; set;
				}
				public long TotCashOrBankBal { get; set;
				}
			}
			public class LoanadvJSon
			{
				public long AdvRecoverable { get; set;
				}
				public long Deposits { get; set;
				}
				public long BalWithRevAuth { get; set;
				}
				public long TotLoanAdv { get; set;
				}
			}
			public class CurrliabilitiesprovJSon
			{
				public CurrliabilitiesJSon CurrLiabilities { get; set;
				}
				public ProvisionsJSon Provisions { get; set;
				}
				public long TotCurrLiabilitiesProvision { get; set;
				}
			}
			public class CurrliabilitiesJSon
			{
				public long SundryCred { get; set;
				}
				public long LiabForLeasedAsset { get; set;
				}
				public long AccrIntonLeasedAsset { get; set;
				}
				public long AccrIntNotDue { get; set;
				}
				public long TotCurrLiabilities { get; set;
				}
			}
			public class ProvisionsJSon
			{
				public long ITProvision { get; set;
				}
				public long ELSuperAnnGratProvision { get; set;
				}
				public long OthProvision { get; set;
				}
				public long TotProvisions { get; set;
				}
			}
			public class MiscadjustJSon
			{
				public long MiscExpndr { get; set;
				}
				public long DefTaxAsset { get; set;
				}
				public long AccumaltedLosses { get; set;
				}
				public long TotMiscAdjust { get; set;
				}
			}
			/// <summary>
			/// All four amounts lack guards and are always written, with 0 written as 0.
			/// </summary>
			public class NobooksofaccbsJSon
			{
				public long TotSundryDbtAmt { get; set;
				}
				public long TotSundryCrdAmt { get; set;
				}
				public long TotStkInTradAmt { get; set;
				}
				public long CashBalAmt { get; set;
				}
			}
			/// <summary>
			/// Both child objects follow the serializer's null setting. CostOfGoodsPrdcd is not
			/// computed from them.
			/// </summary>
			public class ManufacturingaccountJSon
			{
				public OpeninginventoryJSon OpeningInventory { get; set;
				}
				public ClosingstockJSon ClosingStock { get; set;
				}
				public long CostOfGoodsPrdcd { get; set;
				}
			}
			/// <summary>
			/// Every long is always emitted. TotalFactoryOverheads and TotalDebtsManfctrngAcc are
			/// stored values, not sums of the items above them.
			/// </summary>
			public class OpeninginventoryJSon
			{
				public long OpngStckRawMat { get; set;
				}
				public long OpngStckWrkinPrgrs { get; set;
				}
				public long OpngInvntryTotal { get; set;
				}
				public long Purchases { get; set;
				}
				public long DirectWages { get; set;
				}
				public long DirectExpenses { get; set;
				}
				public long CarriageInward { get; set;
				}
				public long PowerAndFuel { get; set;
				}
				public long OthDirectExpenses { get; set;
				}
				public long IndirectWages { get; set;
				}
				public long FactoryRentAndRates { get; set;
				}
				public long FactoryInsurance { get; set;
				}
				public long FactoryFuelAndPower { get; set;
				}
				public long FactoryGeneralExpenses { get; set;
				}
				public long DeprctnOfFactoryMachinery { get; set;
				}
				public long TotalFactoryOverheads { get; set;
				}
				public long TotalDebtsManfctrngAcc { get; set;
				}
			}
			public class ClosingstockJSon
			{
				public long ClsngStckRawMaterial { get; set;
				}
				public long ClsngStckWrkInPrgrs { get; set;
				}
				public long ClsngStckTotal { get; set;
				}
			}
			/// <summary>
			/// Most longs here are always written. The two lists carry Include and appear as null
			/// when unset.
			/// </summary>
			public class TradingaccountJSon
			{
				public long SaleOfGoods { get; set;
				}
				public long SaleOfServices { get; set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
				public long OperatingRevenueTotal { get; set;
				}
				public long SalesGrossReceiptsTotal { get; set;
				}
				public long GrossRcptFromProfession { get; set;
				}
				/// <summary>
				/// This resolves to the ExciseCustomsVATJson nested in TradingaccountJSon, declared
				/// further down in this class.
				/// </summary>
				public ExciseCustomsVATJson ExciseCustomsVAT { get; set;
				}
				public long TotRevenueFrmOperations { get; set;
				}
				public long ClsngStckOfFinishedStcks { get; set;
				}
				public long TardingAccTotCred { get; set;
				}
				public long OpngStckOfFinishedStcks { get; set;
				}
				public long Purchases { get; set;
				}
				public long DirectExpenses { get; set;
				}
				public long CarriageInward { get; set;
				}
				public long PowerAndFuel { get; set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Include)]
				public List<OtherincdtlJSon> OtherIncDtls { get; set; }
				public long DirectExpensesTotal { get; set;
				}
				/// <summary>
				/// This resolves to ITRJSon.DutyTaxPayJson, whose own nested ExciseCustomsVATJson
				/// is a different type from the one in TradingaccountJSon despite the same name.
				/// </summary>
				public DutyTaxPayJson DutyTaxPay { get; set;
				}
				public long GoodsCostPrdcdFrmMA { get; set;
				}
				public long GrossProfitFrmBusProf { get; set;
				}
				public long TurnoverIntradayTrd { get; set;
				}
				public long IncomeIntradayTrd { get; set;
				}
				/// <summary>
				/// Nesting keeps this type apart from DutyTaxPayJson.ExciseCustomsVATJson, so the
				/// two can hold different members. TotExciseCustomsVAT is stored, not summed.
				/// </summary>
				public class ExciseCustomsVATJson
				{
					public long UnionExciseDuty { get; set;
					}
					public long ServiceTax { get; set;
					}
					public long VATorSaleTax { get; set;
					}
					public long CentralGoodServiceTax { get; set;
					}
					public long StateGoodServiceTax { get; set;
					}
					public long IntegratedGoodServiceTax { get; set;
					}
					public long UnionTerrGoodServiceTax { get; set;
					}
					public long OthDutyTaxCess { get; set;
					}
					public long TotExciseCustomsVAT { get; set;
					}
				}
			}
			public partial class DutyTaxPayJson
			{
				/// <summary>
				/// Inside DutyTaxPayJson the name binds to its own nested ExciseCustomsVATJson, not
				/// the one in TradingaccountJSon.
				/// </summary>
				public ExciseCustomsVATJson ExciseCustomsVAT { get; set;
				}
				public partial class ExciseCustomsVATJson
				{
					/// <summary>
					/// The value has no guard and is always written, including 0.
					/// </summary>
					public long CustomDuty { get; set;
					}
				}
			}
		}
	}
}
