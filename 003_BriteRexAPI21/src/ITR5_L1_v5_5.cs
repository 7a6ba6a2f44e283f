/*
 * Defines plain property classes that Newtonsoft.Json writes to and reads from nested JSON
 * objects. Each JSON key is the C# property name, since no property sets its own name, so renaming
 * a property changes the key. The outer partial classes only nest the types: PartA_GEN2Json holds
 * partner, trust and business sections, PARTA_BSJson holds funding sources and applications, and
 * the last two classes hold flat money figures. Output is trimmed in two ways.
 * NullValueHandling.Ignore drops marked properties when null, and ShouldSerialize methods drop
 * optional strings when null or empty and PinCode when zero. No member computes or checks any
 * figure.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
public partial class ITR5_23MainJson
{
public partial class ITRJson
{
public partial class ITR5Json
{
public partial class PartA_GEN2Json
{
      /// <summary>
      /// Ignore applies only to the three properties it marks here: a null list or object leaves
      /// out its key, but an empty list is still written as [].
      /// </summary>
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }

      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }

      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public NatOfBusJson NatOfBus { get; set; }

/// <summary>
/// Holds a single string with no ShouldSerialize method, so under default settings a null date is
/// written as "DateOfAudit": null rather than left out.
/// </summary>
public class AuditDetails92EJson
   {
      public string DateOfAudit { get; set; }
   }
      /// <summary>
      /// Only AudFrmRegNo and AudFrmAadhaar are conditional; the other five strings are written
      /// even when null.
      /// </summary>
      public class AuditInfoJson
   {
      public string AuditReportFurnishDate { get; set; }
      public string AuditorName { get; set; }
      public string AuditorMemNo { get; set; }
      public string AudFrmName { get; set; }
      public string AudFrmRegNo { get; set; }
        /// <summary>
        /// Json.NET pairs a public bool method named ShouldSerialize plus a property name with that
        /// property and calls it before writing. Returning false for null or "" leaves the key out
        /// entirely, while " " is still written because IsNullOrEmpty does not trim. Renaming the
        /// property without renaming this method breaks the pairing. When reading JSON the method
        /// is not used, and a missing key leaves the property null.
        /// </summary>
        public bool ShouldSerializeAudFrmRegNo()
      {
         if (string.IsNullOrEmpty(AudFrmRegNo))
            return false;
 
         return true;
      }
      public string AudFrmPAN { get; set; }
      public string AudFrmAadhaar { get; set; }
        /// <summary>
        /// Works the same way as the AudFrmRegNo check and is independent of it, so either, both or
        /// neither key can appear.
        /// </summary>
        public bool ShouldSerializeAudFrmAadhaar()
      {
         if (string.IsNullOrEmpty(AudFrmAadhaar))
            return false;
 
         return true;
      }
      public string AuditDate { get; set; }
   }
      /// <summary>
      /// All three strings are written on every call, with null values included under default
      /// settings.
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
        /// Only this field is conditional. Nothing here ties its presence to AuditReportAct or
        /// OtherITActFlag, so a caller must decide when to fill it.
        /// </summary>
        public bool ShouldSerializeAuditReportActOthers()
      {
         if (string.IsNullOrEmpty(AuditReportActOthers))
            return false;
 
         return true;
      }
      public string AuditReportSection { get; set; }
      public string OtherITActFlag { get; set; }
      public string AuditReportDate { get; set; }
   }
          /// <summary>
          /// The list has no Ignore attribute, so under default settings a null list is written as
          /// null. The qualified type name refers to the sibling class declared below.
          /// </summary>
          public class PrevYrMemPartJson
   {
       
      public List<PartA_GEN2Json.PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }

   }
      public class PrevYrMemPartDtlsJson
   {
      public string PartnerName { get; set; }
      public string AdmRet { get; set; }
      public string AdmRetDate { get; set; }
      /// <summary>
      /// Being a double with no condition, an unset share is written as 0.0, and an unset
      /// RemunerationpaidAmt is written as 0.
      /// </summary>
      public double SharePercentage { get; set; }
      public string PAN { get; set; }
        /// <summary>
        /// Leaves PAN out when it is null or empty; every other field of a row is always written.
        /// </summary>
        public bool ShouldSerializePAN()
      {
         if (string.IsNullOrEmpty(PAN))
            return false;
 
         return true;
      }
      public long RemunerationpaidAmt { get; set; }
   }
          /// <summary>
          /// Mixes always-written numbers and flags with four conditional identity strings: PAN,
          /// AadhaarCardNo, AadhaarEnrolmentId and LLPIdentificationNo.
          /// </summary>
          public class PartnerOrMemberInfoJson
   {
      public string PartnerForeignCompFlg { get; set; }
      public double PercentageOfShareForeignComp { get; set; }
      public string TotIncFrmMemberOfAop { get; set; }
      public string PartnerOrMemberName { get; set; }

      /// <summary>
      /// Not marked Ignore, so a partner with no address is written with
      /// "AddressDetailWithZipCode": null under default settings.
      /// </summary>
      public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

      public class AddressDetailWithZipCodeJson
      {
         public string AddrDetail { get; set; }
         public string CityOrTownOrDistrict { get; set; }
         public string StateCode { get; set; }
         public string CountryCode { get; set; }
            /// <summary>
            /// Any nonzero value, negative included, is written; 0 is left out. As a result, an
            /// unset long never appears as "PinCode": 0. For example, 0 gives no key and 110001
            /// gives "PinCode": 110001. The method's place above the property does not matter to
            /// the pairing.
            /// </summary>
            public bool ShouldSerializePinCode()
            {
                if (PinCode!= 0)
                    return true;
                else
                    return false;
            }
            public long PinCode { get; set; }
         /// <summary>
         /// This check runs independently of PinCode, so an address may carry both keys, one of
         /// them or neither; nothing here requires exactly one.
         /// </summary>
         public bool ShouldSerializeZipCode()
        {
            if (string.IsNullOrEmpty(ZipCode))
                return false;

            return true;
        }
        public string ZipCode { get; set; }
      }
      /// <summary>
      /// SharePercentage, RemunerationPaid and RateOfInterest are value types with no condition, so
      /// they are always written, as 0.0 or 0 when unset.
      /// </summary>
      public double SharePercentage { get; set; }
      public string PAN { get; set; }
         public bool ShouldSerializePAN()
        {
         if (string.IsNullOrEmpty(PAN))
            return false;

         return true;
        }
        public string AadhaarCardNo { get; set; }
        /// <summary>
        /// AadhaarCardNo and AadhaarEnrolmentId are checked separately, so setting one does not
        /// suppress the other.
        /// </summary>
        public bool ShouldSerializeAadhaarCardNo()
      {
         if (string.IsNullOrEmpty(AadhaarCardNo))
            return false;
 
         return true;
      }
      public string AadhaarEnrolmentId { get; set; }
        public bool ShouldSerializeAadhaarEnrolmentId()
      {
         if (string.IsNullOrEmpty(AadhaarEnrolmentId))
            return false;
 
         return true;
      }

      public string LLPIdentificationNo { get; set; }
        public bool ShouldSerializeLLPIdentificationNo()
      {
         if (string.IsNullOrEmpty(LLPIdentificationNo))
            return false;
 
         return true;
      }
      public string Status { get; set; }
      public long RemunerationPaid { get; set; }
      public double RateOfInterest { get; set; }
   }
          /// <summary>
          /// The first two flags are always written, with null shown as null. The remaining four
          /// are left out when null or empty.
          /// </summary>
          public class PvtDiscretioneryTrustJson
   {
      public string PvtDiscTrustShareFlg { get; set; }
      public string PvtDiscTrustBusIncFlg { get; set; }
      public string PvtDiscTrustWillFlg { get; set; }
        public bool ShouldSerializePvtDiscTrustWillFlg()
      {
         if (string.IsNullOrEmpty(PvtDiscTrustWillFlg))
            return false;
 
         return true;
      }
      public string PvtDiscTrustBasicFlg { get; set; }
        public bool ShouldSerializePvtDiscTrustBasicFlg()
      {
         if (string.IsNullOrEmpty(PvtDiscTrustBasicFlg))
            return false;
 
         return true;
      }
      public string PvtDiscTrustReceivableFlg { get; set; }
        public bool ShouldSerializePvtDiscTrustReceivableFlg()
      {
         if (string.IsNullOrEmpty(PvtDiscTrustReceivableFlg))
            return false;
 
         return true;
      }
      public string PvtDiscTrustRelativesFlg { get; set; }
        public bool ShouldSerializePvtDiscTrustRelativesFlg()
      {
         if (string.IsNullOrEmpty(PvtDiscTrustRelativesFlg))
            return false;
 
         return true;
      }
      public string PvtDiscTrustBusProfFlg { get; set; }
        public bool ShouldSerializePvtDiscTrustBusProfFlg()
      {
         if (string.IsNullOrEmpty(PvtDiscTrustBusProfFlg))
            return false;
 
         return true;
      }
   }
          /// <summary>
          /// The list has no Ignore attribute, unlike the NatOfBus property that holds this object,
          /// so a NatOfBusJson with a null list still writes "NatureOfBusiness": null.
          /// </summary>
          public class NatOfBusJson
   {
      public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }


      /// <summary>
      /// Code is always written; TradeName1 and Description are left out when null or empty.
      /// </summary>
      public class NatureOfBusinessJson
      {
         public string Code { get; set; }
         public string TradeName1 { get; set; }
            public bool ShouldSerializeTradeName1()
        {
            if (string.IsNullOrEmpty(TradeName1))
                return false;

            return true;
        }
        public string Description { get; set; }
            public bool ShouldSerializeDescription()
        {
            if (string.IsNullOrEmpty(Description))
                return false;

            return true;
        }
      }
   }
}
/// <summary>
/// None of the three section properties is marked Ignore, so an unfilled section is written as null
/// rather than left out.
/// </summary>
public class PARTA_BSJson
{
      public FundSrcJson FundSrc { get; set; }

      public FundApplyJson FundApply { get; set; }

      public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }

/// <summary>
/// TotFundSrc is a stored number. Nothing here adds PartnerOrMemberFund, LoanFunds, DeferredTax and
/// Advances into it, so it carries whatever the caller set, 0 by default.
/// </summary>
public class FundSrcJson
   {
      public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }

      public LoanFundsJson LoanFunds { get; set; }

      public long DeferredTax { get; set; }

      public AdvancesJson Advances { get; set; }

      public long TotFundSrc { get; set; }

      public class PartnerOrMemberFundJson
      {
         public long PartnerOrMemberCap { get; set; }
         public ResrNSurpJson ResrNSurp { get; set; }

         /// <summary>
         /// TotResrNSurp is set independently of the five reserve fields above it; no code keeps
         /// them in step.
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
         public long TotPartnerOrMemberFund { get; set; }
      }

      public class LoanFundsJson
      {
         public SecrLoanJson SecrLoan { get; set; }

         /// <summary>
         /// The secured RupeeLoanJson is a separate type from the unsecured RupeeLoanJson below,
         /// even though both share a simple name. Editing one does not change the other.
         /// </summary>
         public class SecrLoanJson
         {
            public long ForeignCurrLoan { get; set; }
            public RupeeLoanJson RupeeLoan { get; set; }

            public class RupeeLoanJson
            {
               public long FrmBank { get; set; }
               public long FrmOthrs { get; set; }
               public long TotRupeeLoan { get; set; }

            }
            public long TotSecrLoan { get; set; }

         }
         public UnsecrLoanJson UnsecrLoan { get; set; }

         /// <summary>
         /// Its foreign loan key is ForeignCurrencyLoans, while the secured class uses
         /// ForeignCurrLoan. Its rupee loan has an extra FrmPersonSpcfdUs40A2b field.
         /// </summary>
         public class UnsecrLoanJson
         {
            public long ForeignCurrencyLoans { get; set; }
            public RupeeLoanJson RupeeLoan { get; set; }

            public class RupeeLoanJson
            {
               public long FrmBank { get; set; }
               public long FrmPersonSpcfdUs40A2b { get; set; }
               public long FrmOthrs { get; set; }
               public long TotRupeeLoan { get; set; }

            }
            public long TotUnSecrLoan { get; set; }

         }
         public long TotLoanFund { get; set; }

      }
      public class AdvancesJson
      {
         public long FrmPersonSpcfdUs40A2b { get; set; }
         public long FrmOthers { get; set; }
         public long TotalAdvances { get; set; }

      }
   }
      /// <summary>
      /// Four flat totals with no nesting; all are written, as 0 when unset.
      /// </summary>
      public class NoBooksOfAccBSJson
   {
      public long TotSundryDbtAmt { get; set; }
      public long TotSundryCrdAmt { get; set; }
      public long TotStkInTradAmt { get; set; }
      public long CashBalAmt { get; set; }
   }
      public class FundApplyJson
   {
      public FixedAssetJson FixedAsset { get; set; }

      /// <summary>
      /// NetBlock and TotFixedAsset are stored, not derived from GrossBlock, Depreciation and
      /// CapWrkProg.
      /// </summary>
      public class FixedAssetJson
      {
         public long GrossBlock { get; set; }
         public long Depreciation { get; set; }
         public long NetBlock { get; set; }
         public long CapWrkProg { get; set; }
         public long TotFixedAsset { get; set; }

      }
      public InvestmentsJson Investments { get; set; }

      public class InvestmentsJson
      {
         public LongTermInvJson LongTermInv { get; set; }

         public class LongTermInvJson
         {
            public long InvInProperty { get; set; }
            public EquityInstrumentsJson EquityInstruments { get; set; }

            /// <summary>
            /// The long-term and short-term EquityInstrumentsJson are distinct nested types with
            /// identical fields, so a field added to one must be added to the other for the JSON
            /// shapes to match.
            /// </summary>
            public class EquityInstrumentsJson
            {
               public long ListedEquities { get; set; }
               public long UnListedEquities { get; set; }
               public long Total { get; set; }

            }
            public long PreferenceShares { get; set; }
            public long GovtOrTrustSecurities { get; set; }
            public long DebenturesOrBonds { get; set; }
            public long MutualFunds { get; set; }
            public long Others { get; set; }
            public long TotLongTermInv { get; set; }

         }
         public ShortTermInvJson ShortTermInv { get; set; }

         /// <summary>
         /// Unlike the long-term class, this one has no InvInProperty, so a short-term object never
         /// carries that key.
         /// </summary>
         public class ShortTermInvJson
         {
            public EquityInstrumentsJson EquityInstruments { get; set; }

            public class EquityInstrumentsJson
            {
               public long ListedEquities { get; set; }
               public long UnListedEquities { get; set; }
               public long Total { get; set; }

            }
            public long PreferenceShares { get; set; }
            public long GovtOrTrustSecurities { get; set; }
            public long DebenturesOrBonds { get; set; }
            public long MutualFunds { get; set; }
            public long Others { get; set; }
            public long TotShortTermInv { get; set; }

         }
         public long TotInvestments { get; set; }

      }
      public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }

      /// <summary>
      /// CurrLiabilitiesProv and NetCurrAsset are nested inside this object, so liabilities appear
      /// in JSON under CurrAssetLoanAdv rather than beside it. NetCurrAsset is stored, not
      /// computed.
      /// </summary>
      public class CurrAssetLoanAdvJson
      {
         public CurrAssetJson CurrAsset { get; set; }

         public class CurrAssetJson
         {
            public InventoriesJson Inventories { get; set; }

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
            public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }

            public class SundryDebtorDtlsJson
            {
               /// <summary>
               /// The key is written exactly as this property name, and the creditor class below
               /// repeats it, so both must change together to keep the shapes consistent.
               /// </summary>
               public long OutstandindMorethanOneYr { get; set; }
               public long Others { get; set; }
               public long TotalSundryDebtors { get; set; }

            }
            public CashOrBankBalJson CashOrBankBal { get; set; }

            public class CashOrBankBalJson
            {
               public long BankBal { get; set; }
               public long CashinHand { get; set; }
               public long Others { get; set; }
               public long TotCashOrBankBal { get; set; }

            }
            public long OthCurrAsset { get; set; }
            public long TotCurrAsset { get; set; }

         }
         public LoanAdvJson LoanAdv { get; set; }

         public class LoanAdvJson
         {
            public LoanAdvIncludedJson LoanAdvIncluded { get; set; }

            /// <summary>
            /// Two amounts with no total field of their own; TotLoanAdv in the enclosing class is
            /// likewise stored.
            /// </summary>
            public class LoanAdvIncludedJson
            {
               public long PurposeOFBusOrProf { get; set; }
               public long NotForPurposeOFBusOrProf { get; set; }

            }
            public long AdvRecoverable { get; set; }
            public long Deposits { get; set; }
            public long BalWithRevAuth { get; set; }
            public long TotLoanAdv { get; set; }

         }
         public long TotCurrAssetLoanAdv { get; set; }
         public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }

         public class CurrLiabilitiesProvJson
         {
            public CurrLiabilitiesJson CurrLiabilities { get; set; }

            public class CurrLiabilitiesJson
            {
               public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }

               public class SundryCreditorDtlsJson
               {
                  public long OutstandindMorethanOneYr { get; set; }
                  public long Others { get; set; }
                  public long TotalSundryCreditors { get; set; }

               }
               public long LiabForLeasedAsset { get; set; }
               public long AccrIntonLeasedAsset { get; set; }
               public long AccrIntNotDue { get; set; }
               public long IncRecvdInAdv { get; set; }
               public long OtherPayables { get; set; }
               public long TotCurrLiabilities { get; set; }

            }
            public ProvisionsJson Provisions { get; set; }

            /// <summary>
            /// TotProvisions and TotCurrLiabilitiesProvision are stored values; nothing sums
            /// ITProvision, ELSuperAnnGratProvision and OthProvision.
            /// </summary>
            public class ProvisionsJson
            {
               public long ITProvision { get; set; }
               public long ELSuperAnnGratProvision { get; set; }
               public long OthProvision { get; set; }
               public long TotProvisions { get; set; }

            }
            public long TotCurrLiabilitiesProvision { get; set; }

         } 
         public long NetCurrAsset { get; set; }

      }
      public MiscAdjustJson MiscAdjust { get; set; }

      /// <summary>
      /// TotMiscAdjust is stored separately from its three parts, and TotFundApply below is stored
      /// separately from all the sections.
      /// </summary>
      public class MiscAdjustJson
      {
         public long MiscExpndr { get; set; }
         public long DefTaxAsset { get; set; }
         public long AccumultedLosses { get; set; }
         public long TotMiscAdjust { get; set; }

      }
      public long TotFundApply { get; set; }

   }
}
public class ManufacturingAccountJson
   {
      public OpeningInventoryJson OpeningInventory { get; set; }

      /// <summary>
      /// All seventeen figures, including purchases, wages, factory overheads and
      /// TotalDebtsManfctrngAcc, are written under the single OpeningInventory key.
      /// </summary>
      public class OpeningInventoryJson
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
         public long TotalFactoryOverheads { get; set; }
         public long TotalDebtsManfctrngAcc { get; set; }

      }
      public ClosingStockJson ClosingStock { get; set; }

      public class ClosingStockJson
      {
         public long ClsngStckRawMaterial { get; set; }
         public long ClsngStckWrkInPrgrs { get; set; }
         /// <summary>
         /// ClsngStckTotal is not derived from the raw material and work-in-progress figures;
         /// CostOfGoodsPrdcd below is likewise stored.
         /// </summary>
         public long ClsngStckTotal { get; set; }

      }
      public long CostOfGoodsPrdcd { get; set; }
   }
      public partial class TradingAccountJson
   {
      public long SaleOfGoods { get; set; }
      public long SaleOfServices { get; set; }

       /// <summary>
       /// A null list leaves out the key; the operating revenue totals after it are plain longs
       /// that are always written.
       /// </summary>
       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
       public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

      public long OperatingRevenueTotal { get; set; }
      public long SalesGrossReceiptsTotal { get; set; }
      public long GrossRcptFromProfession { get; set; }

      /// <summary>
      /// The key ExciseCustomsVAT appears both here and inside DutyTaxPay, but each site has its
      /// own type. This receivable type has four fields and the payable type has eleven, so each
      /// JSON object is read against the type at its own nesting level.
      /// </summary>
      public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }

      public partial class ExciseCustomsVATReceiveJson
      {
         public long UnionExciseDuty { get; set; }
         public long ServiceTax { get; set; }
         public long VATorSaleTax { get; set; }
         public long CentralGoodServiceTax { get; set; }

      }
      public long TotRevenueFrmOperations { get; set; }
      public long ClsngStckOfFinishedStcks { get; set; }
      public long TardingAccTotCred { get; set; }
      public long OpngStckOfFinishedStcks { get; set; }
      public long Purchases { get; set; }
      public long DirectExpenses { get; set; }
      public long CarriageInward { get; set; }
      public long PowerAndFuel { get; set; }

        /// <summary>
        /// A null list leaves out the key. Each row pairs a free-text nature with an amount, and
        /// DirectExpensesTotal is set independently of those rows.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

      public class OtherDirectExpensesJson
      {
         public string NatureOfDirectExpense { get; set; }
         public long Amount { get; set; }

      }
      public long DirectExpensesTotal { get; set; }

      public DutyTaxPayJson DutyTaxPay { get; set; }

      /// <summary>
      /// Wraps the payable type so that its JSON sits one level deeper, under DutyTaxPay. Its
      /// property has no Ignore attribute, so null is written as null.
      /// </summary>
      public class DutyTaxPayJson
      {
         public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
      }

      /// <summary>
      /// Declared beside DutyTaxPayJson rather than inside it; TotExciseCustomsVAT is stored, not
      /// summed from the ten duty fields.
      /// </summary>
      public class ExciseCustomsVATPayableJson
      {
         public long CustomDuty { get; set; }
         public long CounterVailDuty { get; set; }
         public long SplAddDuty { get; set; }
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
      /// <summary>
      /// Held separately from ManufacturingAccountJson.CostOfGoodsPrdcd; nothing here copies one
      /// into the other, so the caller must keep them equal if they should match.
      /// </summary>
      public long GoodsCostPrdcdFrmMA { get; set; }
      public long GrossProfitFrmBusProf { get; set; }
      /// <summary>
      /// Both intraday figures are always written, as 0 when unset.
      /// </summary>
      public long IntradayTradingTurnOver { get; set; }
      public long IntradayTradingIncome { get; set; }
   }
}
}
}
}
