/*
 * Plain Newtonsoft.Json data classes for part of the ITRJSon structure: audit entries, holding and
 * subsidiary companies, key persons, shareholders, owners, foreign parent companies, company
 * nature flags and addresses, followed by a tree of equity, liabilities and assets amounts. A
 * caller fills the properties, and Json.NET writes the object graph as JSON or reads JSON back
 * into it; the classes hold no logic beyond the rules that decide what is written. Optional
 * strings are left out of the output when null or empty through ShouldSerialize methods. Nested
 * objects and lists marked NullValueHandling.Ignore are left out when null. Numeric fields have no
 * such rule, so an unset amount is written as 0, and every total here is a plain field that
 * nothing in these classes computes from its parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
    		public partial class ITRJSon
    		{


    		public partial class PartA_GEN2For6JSon
    		{
    			/// <summary>
    			/// Audit entry whose members are all strings. Only the firm name, firm registration
    			/// number and firm Aadhaar can drop out of the JSON. AuditorName, AuditorMemNo,
    			/// AudFrmPAN and the two date strings have no ShouldSerialize method and no
    			/// attribute, so the serializer's own null setting decides whether they appear when
    			/// null.
    			/// </summary>
    			public class AuditInfoJSon
    			{
    				public string AuditReportFurnishDate { get; set; }
		     		public string AuditorName { get; set; }

		    		public string AuditorMemNo { get; set; }

		    		public string AudFrmName { get; set; }
		    		        /// <summary>
		    		        /// Json.NET calls ShouldSerialize followed by the property name before
		    		        /// writing that property. Returning false for null or "" removes the
		    		        /// key entirely, but a value of a single space is not empty and is
		    		        /// still written.
		    		        /// </summary>
		    		        public bool ShouldSerializeAudFrmName()
        						{
             					if (string.IsNullOrEmpty(AudFrmName))    return false; else    return true;
						        }
    		    		        public string AudFrmRegNo { get; set; }
		    		        /// <summary>
		    		        /// This check is independent of AudFrmName, so a firm name can be sent
		    		        /// without a registration number, and a registration number without a
		    		        /// firm name.
		    		        /// </summary>
		    		        public bool ShouldSerializeAudFrmRegNo()
        						{
             					if (string.IsNullOrEmpty(AudFrmRegNo))    return false; else    return true;
						        }
    		    		    
		    		      
		    		    
					    /// <summary>
					    /// With no ShouldSerialize method, this firm identifier is written even
					    /// when empty, unlike its neighbours AudFrmName, AudFrmRegNo and
					    /// AudFrmAadhaar.
					    /// </summary>
					    public string AudFrmPAN { get; set; }
		    		    
					    public string AudFrmAadhaar { get; set; }
		    		        public bool ShouldSerializeAudFrmAadhaar()
        						{
             					if (string.IsNullOrEmpty(AudFrmAadhaar))    return false; else    return true;
						        }
    		    		    
		    		      
		    		    
					    /// <summary>
					    /// Dates are kept as plain strings. No format is parsed or checked here, so
					    /// whatever text the caller sets goes into the JSON unchanged.
					    /// </summary>
					    public string AuditDate { get; set; }
		    		    
					}
    			
    			/// <summary>
    			/// One audit entry. AnyOtherSection is its only optional member; AuditedSection,
    			/// AuditFlag and DateOfAudit are written even when unset.
    			/// </summary>
    			public class AuditDetailsJSon
    			{
    				public string AuditedSection { get; set; }
		     		public string AnyOtherSection { get; set; }
		    		        /// <summary>
		    		        /// A record with only AuditedSection, AuditFlag and DateOfAudit filled
		    		        /// serializes without an AnyOtherSection key.
		    		        /// </summary>
		    		        public bool ShouldSerializeAnyOtherSection()
        						{
             					if (string.IsNullOrEmpty(AnyOtherSection))    return false; else    return true;
						        }
    		    		    public string AuditFlag { get; set; }
		    		    public string DateOfAudit { get; set; }
		    		    }
    			
    			/// <summary>
    			/// Audit report entry in which AuditReportActOthers is the only member that can be
    			/// omitted. The flag and date stay free-form strings.
    			/// </summary>
    			public class AuditReportDetailsJSon
    			{
    				public string AuditReportAct { get; set; }
		     		public string AuditReportActOthers { get; set; }
		    		        public bool ShouldSerializeAuditReportActOthers()
        						{
             					if (string.IsNullOrEmpty(AuditReportActOthers))    return false; else    return true;
						        }
    		    		    public string AuditReportSection { get; set; }
		    		    public string OtherITActFlag { get; set; }
		    		    public string AuditReportDate { get; set; }
		    		    }
    			
    			/// <summary>
    			/// Business organisation entry. A null AddressDetailWithZipCode is dropped by its
    			/// attribute, while the string fields have no rule of their own.
    			/// </summary>
    			public class BusOrganisationJSon
    			{
    				public string BusOrgType { get; set; }
		     		public string CompName { get; set; }
		    		    public string BusOrgPAN { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    public string DateOfBusinessOrg { get; set; }
		    		    }
    			
    			/// <summary>
    			/// The two lists are left out when null. An empty list is not null, so it is
    			/// written as [], which means callers who want the key absent must leave the
    			/// property null rather than assign an empty list.
    			/// </summary>
    			public class HoldingstatusJson
    			{
    				public string NatOfCompFlg { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
	    		    		/// <summary>
	    		    		/// Wrapper holding one CompDetails object per holding company.
	    		    		/// </summary>
	    		    		public class HoldingCompDetailJSon{
		    		    			/// <summary>
		    		    			/// On the holding side a null CompDetails is dropped from the
		    		    			/// output. The subsidiary wrapper below has no such attribute.
		    		    			/// </summary>
		    		    			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    			public CompDetailsJSon CompDetails { get; set; }
		    		    			public class CompDetailsJSon{
		    		    				public string CompName { get; set; }
		    		    				    public string CompPAN { get; set; }
		    		    				        public bool ShouldSerializeCompPAN()
        						{
             					if (string.IsNullOrEmpty(CompPAN))    return false; else    return true;
						        }
    		    		    				    		
		    		    				    /// <summary>
		    		    				    /// This address has no NullValueHandling attribute,
		    		    				    /// unlike the address in most other classes here, so a
		    		    				    /// null address follows the serializer's own null
		    		    				    /// setting.
		    		    				    /// </summary>
		    		    				    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    				    /// <summary>
		    		    				    /// Stored as a double, so a fractional share such as
		    		    				    /// 12.5 keeps its fraction. An unset share is written
		    		    				    /// as 0.
		    		    				    /// </summary>
		    		    				    public double CompSharePercent { get; set; }
		    		    		   
		    		    		   	}
	    		    		   }
	    		    					    		/// <summary>
	    		    					    		/// Same members as HoldingCompDetailJSon, but
	    		    					    		/// declared as separate nested types. A change to one
	    		    					    		/// shape is not picked up by the other.
	    		    					    		/// </summary>
	    		    					    		public class SubsidiaryCompDetailJSon{
		    		    			/// <summary>
		    		    			/// With no NullValueHandling attribute, a null CompDetails here
		    		    			/// follows the serializer's own null setting instead of being
		    		    			/// dropped as it is on the holding side.
		    		    			/// </summary>
		    		    			public Compdetails1JSon CompDetails { get; set; }
		    		    			public class Compdetails1JSon{
		    		    				public string CompName { get; set; }
		    		    				    public string CompPAN { get; set; }
		    		    				        public bool ShouldSerializeCompPAN()
        						{
             					if (string.IsNullOrEmpty(CompPAN))    return false; else    return true;
						        }
    		    		    				    		
		    		    				    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    				    public double CompSharePercent { get; set; }
		    		    		   
		    		    		   	}
	    		    		   }
	    		    		  
	    		    }
    			
    			/// <summary>
    			/// Key person entry. PAN, Aadhaar and DirectorIdNo are each dropped on their own
    			/// when null or empty, so any combination of the three can be sent. PersonName and
    			/// Designation have no such rule.
    			/// </summary>
    			public class KeyPersonsJSon
    			{
    				public string PersonName { get; set; }
		     		public string Designation { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    public string KeyPerPAN { get; set; }
		    		        public bool ShouldSerializeKeyPerPAN()
        						{
             					if (string.IsNullOrEmpty(KeyPerPAN))    return false; else    return true;
						        }
    		    		    public string KeyPersnAadhaar { get; set; }
		    		        public bool ShouldSerializeKeyPersnAadhaar()
        						{
             					if (string.IsNullOrEmpty(KeyPersnAadhaar))    return false; else    return true;
						        }
    		    		    public string DirectorIdNo { get; set; }
		    		        public bool ShouldSerializeDirectorIdNo()
        						{
             					if (string.IsNullOrEmpty(DirectorIdNo))    return false; else    return true;
						        }
    		    		   }
    			
    			/// <summary>
    			/// Shareholder entry. The address is dropped when null, and PAN and Aadhaar are
    			/// each dropped when null or empty.
    			/// </summary>
    			public class ShareHolderInfoJSon
    			{
    				public string ShareHolderInfoName { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    /// <summary>
		    		    /// A double with no omission rule, so each shareholder row always carries a
		    		    /// percentage, and an unset one reads 0.
		    		    /// </summary>
		    		    public double PercentageOfShare { get; set; }
		    		    public string ShareHolderPAN { get; set; }
		    		        public bool ShouldSerializeShareHolderPAN()
        						{
             					if (string.IsNullOrEmpty(ShareHolderPAN))    return false; else    return true;
						        }
    		    		    public string ShareHolderAadhaar { get; set; }
		    		        public bool ShouldSerializeShareHolderAadhaar()
        						{
             					if (string.IsNullOrEmpty(ShareHolderAadhaar))    return false; else    return true;
						        }
    		    		   }
    			
    			/// <summary>
    			/// Same shape and omission rules as ShareHolderInfoJSon, but the JSON keys differ
    			/// (OwnerName, OwnerPAN, OwnerAadhaar), so data moved between the two must be
    			/// copied field by field.
    			/// </summary>
    			public class OwnershipInfoJSon
    			{
    				public string OwnerName { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    public double PercentageOfShare { get; set; }
		    		    public string OwnerPAN { get; set; }
		    		        public bool ShouldSerializeOwnerPAN()
        						{
             					if (string.IsNullOrEmpty(OwnerPAN))    return false; else    return true;
						        }
    		    		    public string OwnerAadhaar { get; set; }
		    		        public bool ShouldSerializeOwnerAadhaar()
        						{
             					if (string.IsNullOrEmpty(OwnerAadhaar))    return false; else    return true;
						        }
    		    		   }
    			
    			/// <summary>
    			/// Immediate parent company entry. Apart from the address, nothing here is
    			/// conditional, so PAN and TaxpayerRegNumber are written even when empty.
    			/// </summary>
    			public class FrnCompImmediatePrntCompDtlsJSon
    			{
    				public string Name { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    public string CountryOfResidence { get; set; }
		    		    public string PAN { get; set; }
		    		    public string TaxpayerRegNumber { get; set; }
		    		    }
    			
    			public class FrnCompUltimatePrntCompDtlsJSon
    			{
    				public string Name { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
		    		    /// <summary>
		    		    /// Declared as a long here, so it is written as a JSON number and reads 0
		    		    /// when unset. The same-named field in FrnCompImmediatePrntCompDtlsJSon is
		    		    /// a string, so values cannot be assigned between the two without a
		    		    /// conversion.
		    		    /// </summary>
		    		    public long CountryOfResidence { get; set; }
		    		    public string PAN { get; set; }
		    		    public string TaxpayerRegNumber { get; set; }
		    		    }
    			
    			/// <summary>
    			/// Company nature flags, each a string with no omission rule, so all eight keys are
    			/// written. Nothing here restricts them to particular values.
    			/// </summary>
    			public class NatureOfCompJSon
    			{
    				public string PubSectCompUs2_36AFlg { get; set; }
		     		public string RBICompFlg { get; set; }
		    		    public string CompLes40PercSharGovRBIFlg { get; set; }
		    		    public string BankCompUs5Flg { get; set; }
		    		    public string SchedBankOfRBIActFlg { get; set; }
		    		    public string CompWithIRDARegisterFlg { get; set; }
		    		    public string NonBankFIICompFlg { get; set; }
		    		    public string CompanyUnlistedFlag { get; set; }
		    		    }
    			
    			/// <summary>
    			/// Address shape shared by most entries above. PinCode is an int, so an unset pin
    			/// is written as 0, whereas ZipCode is left out when null or empty. For example,
    			/// PinCode 0 with ZipCode "" produces "PinCode":0 and no ZipCode key.
    			/// </summary>
    			public class AddressDetailWithZipCodeGen2JSon
    			{
    				public string AddrDetail { get; set; }
		     		public string CityOrTownOrDistrict { get; set; }
		    		    public string StateCode { get; set; }
		    		    public string CountryCode { get; set; }
		    		    public int PinCode { get; set; }
		    		    public string ZipCode { get; set; }
		    		        public bool ShouldSerializeZipCode()
        						{
             					if (string.IsNullOrEmpty(ZipCode))    return false; else    return true;
						        }
    		    		   }
    		   }
    		/// <summary>
    		/// Root of the amounts tree. Either branch is dropped when null, but TotalAssets is
    		/// always written. TotalAssets is not derived from Assets: if it is never assigned, it
    		/// is written as 0 even when the branches hold amounts.
    		/// </summary>
    		public class PARTA_BSFor6FrmAY13JSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public EquityandliablitiesJSon EquityAndLiablities { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public AssetsJSon Assets { get; set; }
		    		    public long TotalAssets { get; set; }
		    		    }
    		/// <summary>
    		/// TotEquityAndLiabilities is a stored value only. If the shareholder fund total is 500
    		/// and the current liabilities total is 200, this field still reads 0 until the caller
    		/// assigns 700.
    		/// </summary>
    		public class EquityandliablitiesJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ShareHolderFundJSon ShareHolderFund { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ShareAppMoneyAllotJSon ShareAppMoneyAllot { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public NonCurrLiabilitiesJSon NonCurrLiabilities { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public CurrentLiabilitiesJSon CurrentLiabilities { get; set; }
		    		    public long TotEquityAndLiabilities { get; set; }
		    		    }
    		/// <summary>
    		/// Shareholder fund branch. Its two nested parts drop out when null, while
    		/// MoneyRecvdAgainstShares and TotShareHolderFund are always written.
    		/// </summary>
    		public class ShareHolderFundJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ShareCapitalJSon ShareCapital { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ResrNSurpJSon ResrNSurp { get; set; }
		    		    public long MoneyRecvdAgainstShares { get; set; }
		    		    public long TotShareHolderFund { get; set; }
		    		    }
    		/// <summary>
    		/// All four amounts are longs with no omission rule. With Authorised at 1000 and
    		/// IssuedSubsPaidUp at 800, TotShareCapital is still written as 0 unless the caller
    		/// sets it.
    		/// </summary>
    		public class ShareCapitalJSon
    			{
    				public long Authorised { get; set; }
		     		public long IssuedSubsPaidUp { get; set; }
		    		    public long SubscribedNotFullyPaid { get; set; }
		    		    public long TotShareCapital { get; set; }
		    		    }
    		/// <summary>
    		/// Reserve amounts. The six leading longs are always written; the list of other
    		/// reserves follows on the next line.
    		/// </summary>
    		public class ResrNSurpJSon
    			{
    				public long CapResr { get; set; }
		     		public long CapRedempResr { get; set; }
		    		    public long SecurPremResr { get; set; }
		    		    public long DebunRedResr { get; set; }
		    		    public long RevResr { get; set; }
		    		    public long ShareOptOSAmount { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }public class OtherResrvDtlsJson{
		    		    			public string Nature { get; set; }
		    		    			    public long Amount { get; set; }
		    		    			   }public long OtherResrvTotal { get; set; }
		    		    public long PLAccount { get; set; }
		    		    public long TotResrNSurp { get; set; }
		    		    }
    		/// <summary>
    		/// The two pending amounts and Total are independent fields, so Total must be kept in
    		/// step by the caller.
    		/// </summary>
    		public class ShareAppMoneyAllotJSon
    			{
    				public long PendingLtOneYr { get; set; }
		     		public long PendingMtOneYr { get; set; }
		    		    public long Total { get; set; }
		    		    }
    		/// <summary>
    		/// Non-current liabilities. The three nested parts drop out when null, while
    		/// NetDefferedTaxLiability and TotalNonCurrLiabilites are always written, as 0 if
    		/// unset.
    		/// </summary>
    		public class NonCurrLiabilitiesJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
		    		    public long NetDefferedTaxLiability { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LongTermProvisionsJSon LongTermProvisions { get; set; }
		    		    public long TotalNonCurrLiabilites { get; set; }
		    		    }
    		/// <summary>
    		/// Long-term borrowings. Bonds and term loans are nested objects dropped when null; the
    		/// other seven amounts and the total are always written.
    		/// </summary>
    		public class LongTermBorrowingsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public BondsDebenturesJSon BondsDebentures { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public TermLoansJSon TermLoans { get; set; }
		    		    public long DeferredPymtLiabilities { get; set; }
		    		    public long DepositsFrmRelatedParties { get; set; }
		    		    public long OtherDeposits { get; set; }
		    		    public long LoansAndAdv { get; set; }
		    		    public long OthersLoanAdv { get; set; }
		    		    public long LongTermMaturities { get; set; }
		    		    public long TotalLTBorrowings { get; set; }
		    		    }
    		/// <summary>
    		/// Foreign currency, rupee and total amounts, all written whether or not they were set.
    		/// </summary>
    		public class BondsDebenturesJSon
    			{
    				public long ForeignCurrency { get; set; }
		     		public long Rupee { get; set; }
		    		    public long Total { get; set; }
		    		    }
    		public class TermLoansJSon
    			{
    				public long ForeignCurrency { get; set; }
		    		    /// <summary>
		    		    /// Unlike the other nested objects in this tree, RupeeLoans has no
		    		    /// NullValueHandling attribute, so a null value here follows the
		    		    /// serializer's own null setting.
		    		    /// </summary>
		    		    public RupeeLoansJSon RupeeLoans { get; set; }
		    		    public long TotalTermLoans { get; set; }
		    		    }
    		/// <summary>
    		/// Bank and other rupee loans with a stored Total that the caller keeps in step.
    		/// </summary>
    		public class RupeeLoansJSon
    			{
    				public long FromBanks { get; set; }
		     		public long FromOthers { get; set; }
		    		    public long Total { get; set; }
		    		    }
    		/// <summary>
    		/// Other long-term liabilities: trade payables, others and their stored total.
    		/// </summary>
    		public class OthLongTermLiablitiesJSon
    			{
    				public long TradePayables { get; set; }
		     		public long Others { get; set; }
		    		    public long TotalOthLtLiabilities { get; set; }
		    		    }
    		/// <summary>
    		/// Long-term provisions: employee benefit provisions, others and a stored Total.
    		/// </summary>
    		public class LongTermProvisionsJSon
    			{
    				public long ProvEmpBenefits { get; set; }
		     		public long Others { get; set; }
		    		    public long Total { get; set; }
		    		    }
    		/// <summary>
    		/// Current liabilities. Each of the four nested parts is dropped when null, and
    		/// TotCurrLiabilitiesProvision is always written.
    		/// </summary>
    		public class CurrentLiabilitiesJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public TradePayablesJSon TradePayables { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public ShortTermProvJSon ShortTermProv { get; set; }
		    		    public long TotCurrLiabilitiesProvision { get; set; }
		    		    }
    		/// <summary>
    		/// Short-term borrowings. The loans-repayable-on-demand part is dropped when null; the
    		/// other amounts are plain longs.
    		/// </summary>
    		public class ShortTrmBorrowingsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
		    		    public long DepositsFrmRelatedParties { get; set; }
		    		    public long LoansAndAdv { get; set; }
		    		    public long OthLoansAndAdv { get; set; }
		    		    public long OthDeposits { get; set; }
		    		    public long TotShortTrmBorrowings { get; set; }
		    		    }
    		/// <summary>
    		/// Four sources of demand loans plus their stored total.
    		/// </summary>
    		public class LoansRepaybleOnDemandJSon
    			{
    				public long FromBanks { get; set; }
		     		public long FrmNonBanking { get; set; }
		    		    public long OthFinanceInst { get; set; }
		    		    public long Others { get; set; }
		    		    public long TotLoansRepaybleOnDemand { get; set; }
		    		    }
    		public class TradePayablesJSon
    			{
    				public long OSMoreThanOneYr { get; set; }
		     		public long Others { get; set; }
		    		    public long TotalTradePayables { get; set; }
		    		    }
    		/// <summary>
    		/// Ten component amounts and TotOthCurrLiabilities, all written even when 0. The total
    		/// is not checked against the components.
    		/// </summary>
    		public class OthCurrLiabilitiesJSon
    			{
    				public long CurrMatOnLTDebt { get; set; }
		     		public long CurrMatFinanceOblg { get; set; }
		    		    public long AccrInterestNotDue { get; set; }
		    		    public long AccrInterest { get; set; }
		    		    public long IncRecvdAdvance { get; set; }
		    		    public long UnpaidDividend { get; set; }
		    		    public long AppMonyRecvdAllotSecurities { get; set; }
		    		    public long UnpaidMatDeposits { get; set; }
		    		    public long UnpaidMatureDebenture { get; set; }
		    		    public long OthPayables { get; set; }
		    		    public long TotOthCurrLiabilities { get; set; }
		    		    }
    		/// <summary>
    		/// Short-term provisions, including ITProvision, dividend and tax-on-dividend amounts,
    		/// with a stored total.
    		/// </summary>
    		public class ShortTermProvJSon
    			{
    				public long EmpBenefitProv { get; set; }
		     		public long ITProvision { get; set; }
		    		    public long ProposedDividend { get; set; }
		    		    public long TaxOnDividend { get; set; }
		    		    public long OthProvision { get; set; }
		    		    public long TotShortTermProvisions { get; set; }
		    		    }
    		/// <summary>
    		/// Assets carries no total of its own. The overall figure sits in TotalAssets on
    		/// PARTA_BSFor6FrmAY13JSon, one level up.
    		/// </summary>
    		public class AssetsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public NonCurrAssetsJSon NonCurrAssets { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public CurrentAssetsJSon CurrentAssets { get; set; }
		    		    }
    		/// <summary>
    		/// Non-current assets. Four nested parts are dropped when null, and
    		/// NetDeferredTaxAssets and TotNonCurrAssets are always written.
    		/// </summary>
    		public class NonCurrAssetsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public FixedAssetJSon FixedAsset { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
		    		    public long NetDeferredTaxAssets { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
		    		    public long TotNonCurrAssets { get; set; }
		    		    }
    		/// <summary>
    		/// Fixed assets. Tangible and intangible parts are dropped when null; capital work in
    		/// progress, intangibles under development and the stored total are always written.
    		/// </summary>
    		public class FixedAssetJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public TangibleJSon Tangible { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public InTangibleJSon InTangible { get; set; }
		    		    public long CapWrkProg { get; set; }
		    		    public long IntangibleAssetUnDev { get; set; }
		    		    public long TotFixedAsset { get; set; }
		    		    }
    		/// <summary>
    		/// Nothing here derives NetBlock from GrossBlock, Depreciation and ImpairmentLosses. It
    		/// is written as whatever the caller set, 0 by default.
    		/// </summary>
    		public class TangibleJSon
    			{
    				public long GrossBlock { get; set; }
		     		public long Depreciation { get; set; }
		    		    public long ImpairmentLosses { get; set; }
		    		    public long NetBlock { get; set; }
		    		    }
    		/// <summary>
    		/// Mirrors TangibleJSon, with Amortization in place of Depreciation, so the JSON keys
    		/// differ between the two.
    		/// </summary>
    		public class InTangibleJSon
    			{
    				public long GrossBlock { get; set; }
		     		public long Amortization { get; set; }
		    		    public long ImpairmentLosses { get; set; }
		    		    public long NetBlock { get; set; }
		    		    }
    		/// <summary>
    		/// Non-current investments. Only EquityInstruments is a nested object, dropped when
    		/// null; the remaining amounts and the total are always written.
    		/// </summary>
    		public class NonCurrInvstmntsJSon
    			{
    				public long InvInProperty { get; set; }
		     		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public EquityInstrumentsJSon EquityInstruments { get; set; }
		    		    public long PreferenceShares { get; set; }
		    		    public long GovtOrTrustSecurities { get; set; }
		    		    public long DebenturesOrBonds { get; set; }
		    		    public long MutualFunds { get; set; }
		    		    public long InvstmntInPrtnrShipFirm { get; set; }
		    		    public long OtherInvstmnts { get; set; }
		    		    public long TotNonCurrInvstmnts { get; set; }
		    		    }
    		/// <summary>
    		/// Listed and unlisted equities with a stored Total.
    		/// </summary>
    		public class EquityInstrumentsJSon
    			{
    				public long ListedEquities { get; set; }
		     		public long UnListedEquities { get; set; }
		    		    public long Total { get; set; }
		    		    }
    		/// <summary>
    		/// The optional LTLoanAdvDtls breakdown is dropped when null and is not reconciled with
    		/// TotLTLoanAdv.
    		/// </summary>
    		public class LongTrmLoanAdvJSon
    			{
    				public long CapitalAdv { get; set; }
		     		public long SecurityDeposits { get; set; }
		    		    public long LoanAdvRelatedParties { get; set; }
		    		    public long OthLoanAdv { get; set; }
		    		    public long TotLTLoanAdv { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
		    		    }
    		/// <summary>
    		/// Breakdown amounts that are always written once the containing object is present.
    		/// </summary>
    		public class LTLoanAdvDtlsJSon
    			{
    				public long BusOrProf { get; set; }
		     		public long NotForBusOrProf { get; set; }
		    		    public long ShareHolderUs2_22 { get; set; }
		    		    }
    		/// <summary>
    		/// Other non-current assets. The trade receivables part drops out when null, while
    		/// Others, Total and NonCurrAssetUs2_22 are always written.
    		/// </summary>
    		public class OthNonCurrAssetsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
		    		    public long Others { get; set; }
		    		    public long Total { get; set; }
		    		    public long NonCurrAssetUs2_22 { get; set; }
		    		    }
    		/// <summary>
    		/// Secured, unsecured and doubtful amounts plus a stored total, all plain longs.
    		/// </summary>
    		public class LTTradeReceivablesJSon
    			{
    				public long Secured { get; set; }
		     		public long Unsecured { get; set; }
		    		    public long Doubtful { get; set; }
		    		    public long TotOthNonCurrAssets { get; set; }
		    		    }
    		/// <summary>
    		/// Current assets. Each of the five nested parts is dropped when null, while
    		/// OtherCurrAssets and TotCurrAssets are always written, as 0 if unset.
    		/// </summary>
    		public class CurrentAssetsJSon
    			{
    				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public CurrInvstmntsJSon CurrInvstmnts { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public InventoriesJSon Inventories { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public TradeReceivablesJSon TradeReceivables { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public CashNCashEquivalentsJSon CashNCashEquivalents { get; set; }
		    		    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		    		    public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }
		    		    public long OtherCurrAssets { get; set; }
		    		    public long TotCurrAssets { get; set; }
		    		    }}}}
