/*
 * Defines the JSON shape of the filing-status, Part A general (audit and nature of business) and
 * balance-sheet sections nested inside ITRJSon, which Newtonsoft.Json writes and reads. Nothing
 * here computes values: each class is a property bag that callers fill and Json.NET walks by
 * reflection. Two things drop a property from output. One is a public bool method named
 * ShouldSerialize plus the property name, which Json.NET calls before writing that property. The
 * other is JsonProperty with NullValueHandling.Ignore, which drops the property only when it is
 * null. Neither affects reading, so keys missing from input leave the property at its default of
 * null or 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR3_26MainJson
    {
		public partial class ITRJSon
		{
			public partial class FilingstatusJSon
			{
				/// <summary>
				/// Json.NET finds this method by its name alone and skips ConditionsResStatus when
				/// it is null or empty; a whitespace-only value such as a single space is still
				/// written.
				/// </summary>
				public bool ShouldSerializeConditionsResStatus() { if (String.IsNullOrEmpty(ConditionsResStatus)) return false; else return true; }
				/// <summary>
				/// The block is dropped only when the reference itself is null; an instance whose
				/// inner list is null still serializes, as an empty object {}.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
				public long TotalPrStayIndiaPrevYr { get; set; }
				/// <summary>
				/// Zero is the omission signal, so 0 drops the key while 120 writes
				/// "TotalPrStayIndiaPrevYr":120. A negative value is nonzero and is written, and a
				/// genuine 0 can never be sent.
				/// </summary>
				public bool ShouldSerializeTotalPrStayIndiaPrevYr() { if (TotalPrStayIndiaPrevYr == 0) return false; else return true; }
				public long TotalPrStayIndia4PrecYr { get; set; }
				public bool ShouldSerializeTotalPrStayIndia4PrecYr() { if (TotalPrStayIndia4PrecYr == 0) return false; else return true; }
				public string BenefitUs115HFlg { get; set; }
				public bool ShouldSerializeBenefitUs115HFlg() { if (String.IsNullOrEmpty(BenefitUs115HFlg)) return false; else return true; }
				public string PortugeseCC5A { get; set; }
				public bool ShouldSerializePortugeseCC5A() { if (String.IsNullOrEmpty(PortugeseCC5A)) return false; else return true; }
				public string AsseseeRepFlg { get; set; }
				/// <summary>
				/// Only a null reference drops the representative block; once it is present, each
				/// of its fields decides separately whether it is written.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AssesseeRepJSon AssesseeRep { get; set; }
				public string CompDirectorPrvYrFlg { get; set; }
				/// <summary>
				/// The flag and the detail block below are serialized independently. For example,
				/// the flag "Y" with CompDirectorPrvYr null writes the flag alone, and nothing here
				/// links the two.
				/// </summary>
				public bool ShouldSerializeCompDirectorPrvYrFlg() { if (String.IsNullOrEmpty(CompDirectorPrvYrFlg)) return false; else return true; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CompDirectorPrvYrJSon CompDirectorPrvYr { get; set; }
				public string PartnerInFirmFlg { get; set; }
				public bool ShouldSerializePartnerInFirmFlg() { if (String.IsNullOrEmpty(PartnerInFirmFlg)) return false; else return true; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public PartnerinfirmJSon PartnerInFirm { get; set; }
				public string HeldUnlistedEqShrPrYrFlg { get; set; }
				public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg() { if (String.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg)) return false; else return true; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
				public string NriPEinIndia { get; set; }
				public bool ShouldSerializeNriPEinIndia() { if (String.IsNullOrEmpty(NriPEinIndia)) return false; else return true; }
				public string NriSEPinIndia { get; set; }
				public bool ShouldSerializeNriSEPinIndia() { if (String.IsNullOrEmpty(NriSEPinIndia)) return false; else return true; }
				public long AggrPaymentTransac { get; set; }
				/// <summary>
				/// Like the stay-day counts, these two counters treat 0 as absent. An explicit zero
				/// aggregate or user count therefore leaves the key out of the JSON entirely.
				/// </summary>
				public bool ShouldSerializeAggrPaymentTransac() { if (AggrPaymentTransac == 0) return false; else return true; }
				public long NumberOfUsers { get; set; }
				public bool ShouldSerializeNumberOfUsers() { if (NumberOfUsers == 0) return false; else return true; }
				public string ForeignExchangeFlag { get; set; }
				public string FiiFpiFlag { get; set; }
				public bool ShouldSerializeFiiFpiFlag() { if (String.IsNullOrEmpty(FiiFpiFlag)) return false; else return true; }
				public string SebiRegnNo { get; set; }
				public bool ShouldSerializeSebiRegnNo() { if (String.IsNullOrEmpty(SebiRegnNo)) return false; else return true; }
				public string ItrFilingDueDate { get; set; }
				/// <summary>
				/// The LEI block is omitted only when null; an instance whose two strings are both
				/// empty still appears, as {}.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LEIDtlsJson LEIDtls { get; set; }
				/// <summary>
				/// Pairs a nature text with an amount. Neither member has a ShouldSerialize method
				/// or null handling, so both are written, the amount as 0 when unset.
				/// </summary>
				public class clauseiv7provisio139iTypeJson
				{
					public string clauseiv7provisio139iNature { get; set; }
					public long clauseiv7provisio139iAmount { get; set; }
				}
				/// <summary>
				/// Each of the two strings is dropped when null or empty, so an LEIDtls with
				/// nothing filled in serializes as an empty object rather than disappearing.
				/// </summary>
				public class LEIDtlsJson
                {
					public string LEINumber { get; set; }
					public bool ShouldSerializeLEINumber() { if (String.IsNullOrEmpty(LEINumber)) return false; else return true; }
					public string ValidUptoDate { get; set; }
					public bool ShouldSerializeValidUptoDate() { if (String.IsNullOrEmpty(ValidUptoDate)) return false; else return true; }
				}
			}
			/// <summary>
			/// A null list is omitted, which turns the wrapper into {}. An empty list is not null
			/// and is written as [].
			/// </summary>
			public class JurisdictionresprevyrJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls{get; set;}
			}
			/// <summary>
			/// This class has neither ShouldSerialize methods nor null handling, so with default
			/// serializer settings both strings are written, as null when unset.
			/// </summary>
			public class JurisdictionresprevyrdtlsJSon
			{
				public string JurisdictionResidence { get; set; }
				public string TIN { get; set; }
			}
			public class AssesseeRepJSon
            {
				public string RepName { get; set; }
				public string RepEmailID { get; set; }
				public bool ShouldSerializeRepEmailID() { if (String.IsNullOrEmpty(RepEmailID)) return false; else return true; }
				public long CountryCodeRepMobileNo { get; set; }
				/// <summary>
				/// The country code and the mobile number are tested separately. A RepMobileNo with
				/// a country code of 0 writes only RepMobileNo.
				/// </summary>
				public bool ShouldSerializeCountryCodeRepMobileNo() { if (CountryCodeRepMobileNo == 0) return false; else return true; }
				public long RepMobileNo { get; set; }
				public bool ShouldSerializeRepMobileNo() { if (RepMobileNo == 0) return false; else return true; }
			}
			public class CompDirectorPrvYrJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<CompDirectorPrvYrDtlsJSon> CompDirectorPrvYrDtls{get; set;}
			}
			/// <summary>
			/// NameOfCompany, CompanyType and SharesTypes are always written, while PAN and DIN are
			/// dropped when null or empty.
			/// </summary>
			public class CompDirectorPrvYrDtlsJSon
			{
				public string NameOfCompany { get; set; }
				public string CompanyType { get; set; }
				public string PAN { get; set; }
				public bool ShouldSerializePAN() { if (String.IsNullOrEmpty(PAN)) return false; else return true; }
				public string SharesTypes { get; set; }
				public string DIN { get; set; }
				public bool ShouldSerializeDIN() { if (String.IsNullOrEmpty(DIN)) return false; else return true; }
			}
			public class PartnerinfirmJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<PartnerinfirmdtlJSon> PartnerInFirmDtls{get; set;}
			}
			/// <summary>
			/// With no omission rules, each firm row always carries both NameOfFirm and PAN keys,
			/// as null when unset.
			/// </summary>
			public class PartnerinfirmdtlJSon
			{
				public string NameOfFirm { get; set; }
				public string PAN { get; set; }
			}
			public class HeldunlistedeqshrpryrJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls{get; set;}
			}
			/// <summary>
			/// Opening and closing balances have no ShouldSerialize method, so they are written
			/// even at 0. The movements during the year are dropped at 0, so a row with no
			/// acquisitions writes "OpngBalNumberOfShares":0 but no ShrAcqDurYrNumberOfShares key.
			/// </summary>
			public class HeldunlistedeqshrpryrdtlJSon
			{
				public string NameOfCompany { get; set; }
				public string CompanyType { get; set; }
				public string PAN { get; set; }
				public bool ShouldSerializePAN() { if (String.IsNullOrEmpty(PAN)) return false; else return true; }
				public long OpngBalNumberOfShares { get; set; }
				public long OpngBalCostOfAcquisition { get; set; }
				public long ShrAcqDurYrNumberOfShares { get; set; }
				public bool ShouldSerializeShrAcqDurYrNumberOfShares() 
				{
					if (ShrAcqDurYrNumberOfShares == 0) return false; else return true;
				}
				public string DateOfSubscrPurchase { get; set; }
				public bool ShouldSerializeDateOfSubscrPurchase() { if (String.IsNullOrEmpty(DateOfSubscrPurchase)) return false; else return true; }
				public long FaceValuePerShare { get; set; }
				public bool ShouldSerializeFaceValuePerShare() 
				{
					if (FaceValuePerShare == 0) return false; else return true;
				}
				public long IssuePricePerShare { get; set; }
				public bool ShouldSerializeIssuePricePerShare() 
				{
					if (IssuePricePerShare == 0) return false; else return true;
				}
				public long PurchasePricePerShare { get; set; }
				public bool ShouldSerializePurchasePricePerShare() 
				{
					if (PurchasePricePerShare == 0) return false; else return true;
				}
				public long ShrTrnfNumberOfShares { get; set; }
				public bool ShouldSerializeShrTrnfNumberOfShares() 
				{
					if (ShrTrnfNumberOfShares == 0) return false; else return true;
				}
				public long ShrTrnfSaleConsideration { get; set; }
				public bool ShouldSerializeShrTrnfSaleConsideration()
				{
					if (ShrTrnfSaleConsideration == 0) return false; else return true;
				}
				public long ClsngBalNumberOfShares { get; set; }
				/// <summary>
				/// Closing figures are stored as given; nothing here derives them from the opening
				/// balance plus acquisitions minus transfers.
				/// </summary>
				public long ClsngBalCostOfAcquisition { get; set; }
			}
			/// <summary>
			/// Both sections are omitted when null, so an instance with neither set serializes as
			/// {}.
			/// </summary>
			public class Parta_GEN2JSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AuditinfoJSon AuditInfo { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NatofbusJSon NatOfBus { get; set; }

			}
			public class AuditinfoJSon
			{
				/// <summary>
				/// LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg have neither
				/// a ShouldSerialize method nor null handling. They are always written, as null
				/// when unset.
				/// </summary>
				public string LiableSec44AAflg { get; set; }
				public string IncDclrdUs { get; set; }
				public string TotalSalesExcOneCr { get; set; }
				public bool ShouldSerializeTotalSalesExcOneCr() { if (String.IsNullOrEmpty(TotalSalesExcOneCr)) return false; else return true; }
				public string AgrOFAllAmtsRcvd { get; set; }
				public bool ShouldSerializeAgrOFAllAmtsRcvd() { if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd)) return false; else return true; }
				public string AgrOFAllPayMade { get; set; }
				public bool ShouldSerializeAgrOFAllPayMade() { if (String.IsNullOrEmpty(AgrOFAllPayMade)) return false; else return true; }
				public string LiableSec44ABflg { get; set; }
				/// <summary>
				/// NullValueHandling.Ignore drops only null. Unlike the ShouldSerialize strings
				/// around it, an empty string here is still written as "".
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public string Cndnfor44AB { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BiiDetailsJSon BiiDetails { get; set; }
				public string AuditAccountantFlg { get; set; }
				public bool ShouldSerializeAuditAccountantFlg() { if (String.IsNullOrEmpty(AuditAccountantFlg)) return false; else return true; }
				public string AuditReportFurnishDate { get; set; }
				public bool ShouldSerializeAuditReportFurnishDate() { if (String.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true; }
				public string AuditorName { get; set; }
				public bool ShouldSerializeAuditorName() { if (String.IsNullOrEmpty(AuditorName)) return false; else return true; }
				public string AuditorMemNo { get; set; }
				public bool ShouldSerializeAuditorMemNo() { if (String.IsNullOrEmpty(AuditorMemNo)) return false; else return true; }
				public string AudFrmName { get; set; }
				public bool ShouldSerializeAudFrmName() { if (String.IsNullOrEmpty(AudFrmName)) return false; else return true; }
				public string AudFrmPAN { get; set; }
				public bool ShouldSerializeAudFrmPAN() { if (String.IsNullOrEmpty(AudFrmPAN)) return false; else return true; }
				public string AudFrmAadhaar { get; set; }
				public bool ShouldSerializeAudFrmAadhaar() { if (String.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
				public long AckNum44AB { get; set; }
				/// <summary>
				/// A zero acknowledgement number is treated as absent and left out; any nonzero
				/// value, including a negative one, is written.
				/// </summary>
				public bool ShouldSerializeAckNum44AB() 
				{
					if (AckNum44AB == 0) return false; else return true;
				}
				public string LiableSec92Eflg { get; set; }
				public string AccountAuditFlag { get; set; }
				public bool ShouldSerializeAccountAuditFlag() { if (String.IsNullOrEmpty(AccountAuditFlag)) return false; else return true; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AuditDetails92EJSon AuditDetails92E { get; set; }
				/// <summary>
				/// Both audit lists are dropped only when null. An empty list is written as [], so
				/// callers choose between no key and an empty array by setting null or an empty
				/// list.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<AuditdetailJSon> AuditDetails { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
				/// <summary>
				/// Nested inside AuditinfoJSon, so its full name is AuditinfoJSon.BiiDetailsJSon.
				/// Its four strings have no omission rule and are written as null when unset.
				/// </summary>
				public class BiiDetailsJSon
				{
					/// <summary>
					/// JSON keys that begin with a digit can't be C# identifiers, so JsonProperty
					/// maps Us44AD to the key "44AD". The same applies to the three properties
					/// below.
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
			}
			/// <summary>
			/// Both members drop out when empty or 0, so an instance with nothing set serializes as
			/// {}, even though AuditDetails92E itself is present.
			/// </summary>
			public class AuditDetails92EJSon
            {
				public string DateOfAudit { get; set; }
				public bool ShouldSerializeDateOfAudit() {
					if (String.IsNullOrEmpty(DateOfAudit)) return false; else return true;
				}
				public long AckNum92E { get; set; }
				public bool ShouldSerializeAckNum92E() 
				{
					if (AckNum92E == 0) return false; else return true;
				}
			}
			/// <summary>
			/// Each of the six strings is tested separately for null or empty. The JSON for one
			/// report row can therefore contain any subset of these keys.
			/// </summary>
			public class AuditReportDetailsJSon
            {
				public string AuditReportAct { get; set; }
				public bool ShouldSerializeAuditReportAct() { if (String.IsNullOrEmpty(AuditReportAct)) return false; else return true; }
				
				public string AuditReportActOthers { get; set; }
				public bool ShouldSerializeAuditReportActOthers() { if (String.IsNullOrEmpty(AuditReportActOthers)) return false; else return true; }

				public string AuditedSection { get; set; }
				public bool ShouldSerializeAuditedSection() { if (String.IsNullOrEmpty(AuditedSection)) return false; else return true; }
				
				public string OtherITActFlag { get; set; }
				public bool ShouldSerializeOtherITActFlag() { if (String.IsNullOrEmpty(OtherITActFlag)) return false; else return true; }

				public string OthAuditDtlsOthThanITAct { get; set; }
				public bool ShouldSerializeOthAuditDtlsOthThanITAct() { if (String.IsNullOrEmpty(OthAuditDtlsOthThanITAct)) return false; else return true; }

				public string DateOfAudit { get; set; }
				public bool ShouldSerializeDateOfAudit() { if (String.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
			}
			/// <summary>
			/// AckNumOth follows the same zero-means-absent rule as the other acknowledgement
			/// numbers.
			/// </summary>
			public class AuditdetailJSon
			{
				public string AuditedSection { get; set; }
				public bool ShouldSerializeAuditedSection() { if (String.IsNullOrEmpty(AuditedSection)) return false; else return true; }
				public string AuditFlag { get; set; }
				public bool ShouldSerializeAuditFlag() { if (String.IsNullOrEmpty(AuditFlag)) return false; else return true; }
				public string OthAuditDtls { get; set; }
				public bool ShouldSerializeOthAuditDtls() { if (String.IsNullOrEmpty(OthAuditDtls)) return false; else return true; }
				/// <summary>
				/// The attribute drops null, and the ShouldSerialize method below also drops empty.
				/// Together, DateOfAudit appears only when it holds at least one character.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public string DateOfAudit { get; set; }
				public bool ShouldSerializeDateOfAudit() { if (String.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
				public long AckNumOth { get; set; }
				public bool ShouldSerializeAckNumOth() 
				{
					if (AckNumOth == 0) return false; else return true;
				}
			}
			public class NatofbusJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
			}
			/// <summary>
			/// Code has no omission rule and is always written, while TradeName1 and Description
			/// are dropped when null or empty.
			/// </summary>
			public class NatureofbusinessJSon
            {
				public string Code { get; set; }
				public string TradeName1 { get; set; }
				public bool ShouldSerializeTradeName1() { if (String.IsNullOrEmpty(TradeName1)) return false; else return true; }
				public string Description { get; set; }
				public bool ShouldSerializeDescription() { if (String.IsNullOrEmpty(Description)) return false; else return true; }
			}

			/// <summary>
			/// FundSrc and FundApply have no null handling and are written as null when unset.
			/// NoBooksOfAccBS is left out when null.
			/// </summary>
			public class PARTA_BSJSon
			{
				public FundSrcJSon FundSrc { get; set; }
				public FundapplyJSon FundApply { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
			}
			/// <summary>
			/// TotFundSrc is a stored value. Nothing here sums PropFund, LoanFunds, DeferredTax and
			/// Advances into it, so it holds whatever the caller sets, 0 by default.
			/// </summary>
			public class FundSrcJSon
            {
				public PropfundJSon PropFund { get; set; }
				public LoanfundsJSon LoanFunds { get; set; }
				public long DeferredTax { get; set; }
				public AdvancesJson Advances { get; set; }
				/// <summary>
				/// Nested inside FundSrcJSon, so its full name is FundSrcJSon.AdvancesJson.
				/// TotalAdvances is likewise not computed from FromPrsn and FromOthers.
				/// </summary>
				public class AdvancesJson
                {
					public long FromPrsn { get; set; }
					public long FromOthers { get; set; }
					public long TotalAdvances { get; set; }
				}
				public long TotFundSrc { get; set; }
			}
			/// <summary>
			/// From here on, the balance-sheet classes hold only long and object properties with no
			/// omission rules. With default serializer settings, every member is written, 0 or null
			/// when unset.
			/// </summary>
			public class PropfundJSon
            {
				public long PropCap { get; set; }
				public ResrnsurpJSon ResrNSurp { get; set; }
				public long TotPropFund { get; set; }
			}
			public class ResrnsurpJSon
            {
				public long RevResr { get; set; }
				public long CapResr { get; set; }
				public long StatResr { get; set; }
				public long OthResr { get; set; }
				public long TotResrNSurp { get; set; }
			}
			public class LoanfundsJSon
            {
				public SecrloanJSon SecrLoan { get; set; }
				public UnsecrloanJSon UnsecrLoan { get; set; }
				public long TotLoanFund { get; set; }
			}
			public class SecrloanJSon
            {
				public long ForeignCurrLoan { get; set; }
				public RupeeloanJSon RupeeLoan { get; set; }
				public long TotSecrLoan { get; set; }
			}
			public class RupeeloanJSon
            {
				public long FrmBank { get; set; }
				public long FrmOthrs { get; set; }
				public long TotRupeeLoan { get; set; }
			}
			public class UnsecrloanJSon
            {
				/// <summary>
				/// Shares the FrmBank and FrmOthrs names with RupeeloanJSon but is a separate type.
				/// The parent's property name decides which JSON object the values land in.
				/// </summary>
				public long FrmBank { get; set; }
				public long FrmOthrs { get; set; }
				public long TotUnSecrLoan { get; set; }
			}
			public class FundapplyJSon
            {
				public FixedassetJSon FixedAsset { get; set; }
				public InvestmentsJSon Investments { get; set; }
				public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }
				public MiscadjustJSon MiscAdjust { get; set; }
				public long TotFundApply { get; set; }
			}
			public class FixedassetJSon
            {
				public long GrossBlock { get; set; }
				public long Depreciation { get; set; }
				/// <summary>
				/// NetBlock is not derived here. For example, GrossBlock 500 and Depreciation 120
				/// leave NetBlock at 0 unless the caller sets 380.
				/// </summary>
				public long NetBlock { get; set; }
				public long CapWrkProg { get; set; }
				public long TotFixedAsset { get; set; }
			}
			public class InvestmentsJSon
            {
				public LongterminvJson LongTermInv { get; set; }
				public TradeinvJSon TradeInv { get; set; }
				public long TotInvestments { get; set; }
			}
			public class LongterminvJson
            {
				public long GovtOthSecQuoted { get; set; }
				public long GovOthSecUnQoted { get; set; }
				public long TotLongTermInv { get; set; }
			}
			public class TradeinvJSon
            {
				public long EquityShares { get; set; }
				public long PreferShares { get; set; }
				public long Debenture { get; set; }
				public long TotTradeInv { get; set; }
			}
			public class CurrassetloanadvJSon
            {
				public CurrassetJSon CurrAsset { get; set; }
				public LoanadvJSon LoanAdv { get; set; }
				public long TotCurrAssetLoanAdv { get; set; }
				/// <summary>
				/// Current liabilities sit inside this current-asset container, and NetCurrAsset is
				/// stored as given rather than computed from TotCurrAssetLoanAdv and
				/// TotCurrLiabilitiesProvision.
				/// </summary>
				public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }
				public long NetCurrAsset { get; set; }
			}
			public class CurrassetJSon
            {
				public InventoriesJSon Inventories { get; set; }
				public long SndryDebtors { get; set; }
				public CashorbankbalJSon CashOrBankBal { get; set; }
				public long OthCurrAsset { get; set; }
				public long TotCurrAsset { get; set; }
			}
			public class InventoriesJSon
            {
				public long StoresConsumables { get; set; }
				public long RawMatl { get; set; }
				public long StkInProcess { get; set; }
				public long FinOrTradGood { get; set; }
				/// <summary>
				/// With no JsonProperty, the JSON key is exactly the property name, TotInventries,
				/// so renaming the property changes the wire format.
				/// </summary>
				public long TotInventries { get; set; }
			}
			public class CashorbankbalJSon
            {
				public long CashinHand { get; set; }
				public long BankBal { get; set; }
				public long TotCashOrBankBal { get; set; }
			}
			public class LoanadvJSon
            {
				public long AdvRecoverable { get; set; }
				public long Deposits { get; set; }
				public long BalWithRevAuth { get; set; }
				public long TotLoanAdv { get; set; }
			}
			public class CurrliabilitiesprovJSon
            {
				public CurrliabilitiesJSon CurrLiabilities { get; set; }
				public ProvisionsJSon Provisions { get; set; }
				public long TotCurrLiabilitiesProvision { get; set; }
			}
			public class CurrliabilitiesJSon
            {
				public long SundryCred { get; set; }
				public long LiabForLeasedAsset { get; set; }
				public long AccrIntonLeasedAsset { get; set; }
				public long AccrIntNotDue { get; set; }
				public long TotCurrLiabilities { get; set; }
			}
			public class ProvisionsJSon
            {
				public long ITProvision { get; set; }
				public long ELSuperAnnGratProvision { get; set; }
				public long OthProvision { get; set; }
				public long TotProvisions { get; set; }
			}
			public class MiscadjustJSon
            {
				public long MiscExpndr { get; set; }
				public long DefTaxAsset { get; set; }
				/// <summary>
				/// The key is written exactly as AccumaltedLosses. Changing that spelling would
				/// change the JSON that is produced and what input keys bind to it.
				/// </summary>
				public long AccumaltedLosses { get; set; }
				public long TotMiscAdjust { get; set; }
			}
			/// <summary>
			/// Used for the no-books-of-account case. Its four amounts are always written once the
			/// object is present, while the parent omits it entirely when null.
			/// </summary>
			public class NobooksofaccbsJSon
			{
				public long TotSundryDbtAmt { get; set; }
				public long TotSundryCrdAmt { get; set; }
				public long TotStkInTradAmt { get; set; }
				public long CashBalAmt { get; set; }
			}
			/// <summary>
			/// OpeningInventory and ClosingStock are written as null when unset. CostOfGoodsPrdcd
			/// is stored, not calculated from them.
			/// </summary>
			public class ManufacturingaccountJSon
            {
				public OpeninginventoryJSon OpeningInventory { get; set; }
				public ClosingstockJSon ClosingStock { get; set; }
				public long CostOfGoodsPrdcd { get; set; }
			}
			public partial class OpeninginventoryJSon
            {
				/// <summary>
				/// OpngInvntryTotal and TotalFactoryOverheads are stored totals. Nothing here adds
				/// up the stock or overhead lines, so each keeps whatever the caller assigns, 0 by
				/// default.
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
			}
		}
	}
}
