/*
 * Newtonsoft.Json object model for an ITR3 document, nested as {"ITR":{"ITR3":{...}}}, where each
 * section of the form is a property holding its own JSON class. Callers fill the object graph and
 * serialize the root. On output, blank optional values are left out in two ways. A reference
 * property marked NullValueHandling.Ignore is dropped when it is null. A scalar with a
 * ShouldSerializeX method, which Newtonsoft calls before writing property X, is dropped when that
 * method returns false. Values with neither rule are always written, so an unset string appears as
 * null and an unset long as 0.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{     
public partial class ITR3MainJson
{
  /// <summary>
  /// Root wrapper, so the serialized text begins with an "ITR" key whose value holds the "ITR3"
  /// object. If this is null, default settings write "ITR": null and nothing else.
  /// </summary>
  public ITRJSon ITR { get; set; }
  
  public partial class ITRJSon
  { 
    /// <summary>
    /// Second wrapper level. The nested classes below are declared inside ITRJSon, so code outside
    /// this file refers to them through ITR3MainJson.ITRJSon.
    /// </summary>
    public ITR3JSon ITR3 { get; set; }

    /// <summary>
    /// One property per form section. Under default Newtonsoft naming, each property's C# name is
    /// its JSON key. The one exception is PartB_TI, which is renamed below.
    /// </summary>
    public class ITR3JSon 
    { 
      /// <summary>
      /// Sections with no JsonProperty attribute, such as this one, PARTA_BS, ITR3ScheduleBP,
      /// ScheduleCYLA, ScheduleVIA and Verification, are written as null when unset under default
      /// settings. Only the attributed sections disappear from the output when null.
      /// </summary>
      public CreationinfoJSon CreationInfo { get; set; } 
      public Form_ITR3JSon Form_ITR3 { get; set; } 
      public Parta_GEN1JSon PartA_GEN1 { get; set; } 
      public Parta_GEN2JSon PartA_GEN2 { get; set; } 
      public PARTA_BSJSon PARTA_BS { get; set; } 
      /// <summary>
      /// NullValueHandling.Ignore works in both directions. On serialization a null section is left
      /// out. On deserialization a JSON null is skipped, so the property keeps its current value
      /// instead of being overwritten.
      /// </summary>
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ManufacturingaccountJSon ManufacturingAccount { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public TradingaccountJSon TradingAccount { get; set; } 
      public PARTA_PLJSon PARTA_PL { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public PARTA_OIJSon PARTA_OI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public PARTA_QDJSon PARTA_QD { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleSJson ScheduleS { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleHPJson ScheduleHP { get; set; } 
      public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleDPMJSon ScheduleDPM { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleDOAJSon ScheduleDOA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleDEPJSon ScheduleDEP { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleDCGJson ScheduleDCG { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleESRJSon ScheduleESR { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule112AJSon Schedule112A { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule115ADJSon Schedule115AD { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleOSJSon ScheduleOS { get; set; } 
      /// <summary>
      /// ScheduleCYLA and ScheduleBFLA have no Ignore attribute, unlike the schedules around them.
      /// A null value here is emitted as "ScheduleCYLA": null and not omitted.
      /// </summary>
      public ScheduleCYLAJSon ScheduleCYLA { get; set; } 
      public ScheduleBFLAJSon ScheduleBFLA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleCFLJSon ScheduleCFL { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleICDSJSon ScheduleICDS { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule10AAJSon Schedule10AA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80GJSon Schedule80G { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80DJson Schedule80D { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80RAJson Schedule80RA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80_IAJSon Schedule80_IA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80_IBJSon Schedule80_IB { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule80_ICJSon Schedule80_IC { get; set; } 
      public ScheduleVIAJSon ScheduleVIA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleAMTJSon ScheduleAMT { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleAMTCJSon ScheduleAMTC { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleSIJson ScheduleSI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleSPIJSon ScheduleSPI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleIFJSon ScheduleIF { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleEIJSon ScheduleEI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public SchedulePTIJson SchedulePTI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTPSAJson ScheduleTPSA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleFSIJson ScheduleFSI { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTR1Json ScheduleTR1 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleFAJson ScheduleFA { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public Schedule5A2014Json Schedule5A2014 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleALJson ScheduleAL { get; set; }
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleGSTJson ScheduleGST { get; set; }
      /// <summary>
      /// The JSON key contains a hyphen, which is not valid in a C# identifier. The attribute maps
      /// the key "PartB-TI" to the property PartB_TI in both directions. Without it the key would
      /// be written as "PartB_TI".
      /// </summary>
      [JsonProperty("PartB-TI")]
      public PartB_TIJson PartB_TI { get; set; }
      /// <summary>
      /// PartB_TTI has no rename and no Ignore attribute, so it is written under its own name and
      /// appears as null when unset.
      /// </summary>
      public PartB_TTIJson PartB_TTI { get; set; }
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public TaxReturnPreparerJson TaxReturnPreparer { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleITJson ScheduleIT { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTDS1Json ScheduleTDS1 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTDS2Json ScheduleTDS2 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTDS3Json ScheduleTDS3 { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public ScheduleTCSJson ScheduleTCS { get; set; } 
      public VerificationJSon Verification { get; set; } 
    }
  
  /// <summary>
  /// Metadata block for the generated document. All members are plain strings, and each is written
  /// even when null.
  /// </summary>
  public class CreationinfoJSon 
    { 
      public string SWVersionNo { get; set; } 
      public string SWCreatedBy { get; set; } 
      public string JSONCreatedBy { get; set; } 
      public string JSONCreationDate { get; set; } 
      public string Digest { get; set; } 
      /// <summary>
      /// The initializer sets this value on every new instance, so it is emitted even if the caller
      /// never assigns it. A deserialized document that carries the key replaces the default. One
      /// that lacks the key keeps it.
      /// </summary>
      public string IntermediaryCity { get; set; } = "Delhi";
    }
  
  /// <summary>
  /// Form identification strings, written verbatim with no checks on their format.
  /// </summary>
  public class Form_ITR3JSon 
    { 
      public string FormName { get; set; } 
      public string Description { get; set; } 
      public string AssessmentYear { get; set; } 
      public string SchemaVer { get; set; } 
      public string FormVer { get; set; } 
    }
  
  /// <summary>
  /// Groups personal data and filing status. Neither child has an Ignore attribute, so a null child
  /// is written as null.
  /// </summary>
  public class Parta_GEN1JSon 
    { 
      public PersonalinfoJSon PersonalInfo { get; set; } 
      public FilingstatusJSon FilingStatus { get; set; } 
    }
    /// <summary>
    /// PAN, Address, DOB and Status are always written. The two identity numbers that follow are
    /// written only when non-empty.
    /// </summary>
    public class PersonalinfoJSon 
    { 
      public AssesseenameJSon AssesseeName { get; set; } 
        public string PAN { get; set; } 
        public AddressJSon Address { get; set; } 
        
      public string DOB { get; set; } 
      public string Status { get; set; } 
      public string AadhaarCardNo { get; set; }
        
        /// <summary>
        /// Newtonsoft finds this method by name, ShouldSerialize plus the property name, and calls
        /// it before writing AadhaarCardNo. Both null and "" return false, so the key is left out
        /// entirely. A whitespace-only string still counts as present. Every ShouldSerialize method
        /// in this file follows the same pattern. None of them has any effect when reading JSON.
        /// </summary>
        public bool ShouldSerializeAadhaarCardNo()
        {
            if (String.IsNullOrEmpty(AadhaarCardNo))
                return false;
            else
                return true;
        }

        /// <summary>
        /// Checked separately from AadhaarCardNo, so either, both or neither key may appear.
        /// Nothing here requires exactly one of them.
        /// </summary>
        public string AadhaarEnrolmentId { get; set; }
        public bool ShouldSerializeAadhaarEnrolmentId()
        {
            if (String.IsNullOrEmpty(AadhaarEnrolmentId))
                return false;
            else
                return true;
        }

    }
    /// <summary>
    /// FirstName and MiddleName are left out when null or empty. SurNameOrOrgName has no predicate,
    /// so it is always written, as null if unset.
    /// </summary>
    public class AssesseenameJSon 
    { 
      public string FirstName { get; set; }

      public bool ShouldSerializeFirstName()
      {
          if (String.IsNullOrEmpty(FirstName))
              return false;
          else
              return true;
      }
      public string MiddleName { get; set; }

      public bool ShouldSerializeMiddleName()
      {
          if (String.IsNullOrEmpty(MiddleName))
              return false;
          else
              return true;
      }
      
      public string SurNameOrOrgName { get; set; } 
    }
  
  /// <summary>
  /// Mixes three output rules. Strings with a predicate drop out when blank. Longs with a predicate
  /// drop out at zero. Members with no rule are always written.
  /// </summary>
  public class AddressJSon 
    { 
      /// <summary>
      /// ResidenceNo has no predicate, unlike the next two address lines, so it is written even
      /// when null or empty.
      /// </summary>
      public string ResidenceNo { get; set; } 

      public string ResidenceName { get; set; }
      
      public bool ShouldSerializeResidenceName()
      {
          if (String.IsNullOrEmpty(ResidenceName))
              return false;
          else
              return true;
      }
      public string RoadOrStreet { get; set; } 

      public bool ShouldSerializeRoadOrStreet()
      {
          if (String.IsNullOrEmpty(RoadOrStreet))
              return false;
          else
              return true;
      }
      public string LocalityOrArea { get; set; } 
      public string CityOrTownOrDistrict { get; set; } 
      public string StateCode { get; set; } 
      public string CountryCode { get; set; } 
      /// <summary>
      /// A long cannot be null, so zero marks an unset value. For example, with PinCode = 0 the
      /// "PinCode" key is absent, and with PinCode = 5 it is written as 5. A real zero cannot be
      /// sent.
      /// </summary>
      public long PinCode { get; set; }
      
      public bool ShouldSerializePinCode()
      {
          if (PinCode != 0)
              return true;
          else
              return false;
      }

      /// <summary>
      /// Kept as a string with its own blank test, separate from the numeric PinCode. Either one,
      /// or both, may appear.
      /// </summary>
      public string ZipCode { get; set; }

      public bool ShouldSerializeZipCode()
      {
          if (String.IsNullOrEmpty(ZipCode))
              return false;
          else
              return true;
      }
      /// <summary>
      /// A null Phone removes the whole "Phone" object. A non-null Phone always writes both of its
      /// members.
      /// </summary>
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public PhoneJSon Phone { get; set; } 
      /// <summary>
      /// CountryCodeMobile and MobileNo have no predicate, so an unset value is written as 0. Only
      /// the secondary mobile fields below are suppressed at zero.
      /// </summary>
      public long CountryCodeMobile { get; set; } 
      public long MobileNo { get; set; } 
      public long CountryCodeMobileNoSec { get; set; }
      
      public bool ShouldSerializeCountryCodeMobileNoSec()
      {
          if (CountryCodeMobileNoSec != 0)
              return true;
          else
              return false;
      }
      public long MobileNoSec { get; set; }
      
      public bool ShouldSerializeMobileNoSec()
      {
          if (MobileNoSec != 0)
              return true;
          else
              return false;
      }
      /// <summary>
      /// The primary email is always written, as null if unset. EmailAddressSec is dropped when
      /// blank.
      /// </summary>
      public string EmailAddress { get; set; } 
      public string EmailAddressSec { get; set; }
      
      public bool ShouldSerializeEmailAddressSec()
      {
          if (String.IsNullOrEmpty(EmailAddressSec))
              return false;
          else
              return true;
      }
    }
  
  /// <summary>
  /// No predicates here. STDcode is written as 0 if unset, and PhoneNo as null.
  /// </summary>
  public class PhoneJSon 
    { 
      public long STDcode { get; set; } 
      public string PhoneNo { get; set; } 
    }
    /// <summary>
    /// Filing flags and amounts. Many string flags pair with a long amount, and each is suppressed
    /// by its own test: the string when blank, the long when zero. The caller must set both of a
    /// pair for both to appear.
    /// </summary>
    public class FilingstatusJSon 
    { 
            /// <summary>
            /// ReturnFileSec has no predicate, so it is always written, including 0 when unset.
            /// </summary>
            public long ReturnFileSec { get; set; } 

      public string NewTaxRegime { get; set; }
        public bool ShouldSerializeNewTaxRegime()
        {
            if (String.IsNullOrEmpty(NewTaxRegime))
                return false;
            else
                return true;
        }
        public string Form10IEDate { get; set; }

        public bool ShouldSerializeForm10IEDate()
        {
            if (String.IsNullOrEmpty(Form10IEDate))
                return false;
            else
                return true;
        }

      /// <summary>
      /// Zero means absent. An acknowledgement number of 0 is never emitted.
      /// </summary>
      public long Form10IEAckNo { get; set; }
        public bool ShouldSerializeForm10IEAckNo()
        {
            if (Form10IEAckNo != 0)
                return true;
            else
                return false;
        }

        /// <summary>
        /// No predicate, so the key is always present, with null when unset. The related flag and
        /// amount fields that follow are each optional.
        /// </summary>
        public string SeventhProvisio139 { get; set; } 
      
      public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

        public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
        {
            if (String.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                return false;
            else
                return true;
        }
        /// <summary>
        /// For example, if DepAmtAggAmtExcd1CrPrYrFlg = "Y" and AmtSeventhProvisio139i = 0, the
        /// flag is written and the amount key is left out.
        /// </summary>
        public long AmtSeventhProvisio139i { get; set; }
        public bool ShouldSerializeAmtSeventhProvisio139i()
        {
            if (AmtSeventhProvisio139i != 0)
                return true;
            else
                return false;
        }

        
        public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
        public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
        {
            if (String.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                return false;
            else
                return true;
        }
        public long AmtSeventhProvisio139ii { get; set; }
        public bool ShouldSerializeAmtSeventhProvisio139ii()
        {
            if (AmtSeventhProvisio139ii != 0)
                return true;
            else
                return false;
        }

        
        public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
        public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
        {
            if (String.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                return false;
            else
                return true;
        }
        public long AmtSeventhProvisio139iii { get; set; }
        public bool ShouldSerializeAmtSeventhProvisio139iii()
        {
            if (AmtSeventhProvisio139iii != 0)
                return true;
            else
                return false;
        }

        
        /// <summary>
        /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate are independent optional strings.
        /// Dates are kept as text, and no format is checked here.
        /// </summary>
        public string NoticeNo { get; set; }
        public bool ShouldSerializeNoticeNo()
        {
            if (String.IsNullOrEmpty(NoticeNo))
                return false;
            else
                return true;
        }
        public string NoticeDate { get; set; }
        public bool ShouldSerializeNoticeDate()
        {
            if (String.IsNullOrEmpty(NoticeDate))
                return false;
            else
                return true;
        }
        public string ReceiptNo { get; set; }
        public bool ShouldSerializeReceiptNo()
        {
            if (String.IsNullOrEmpty(ReceiptNo))
                return false;
            else
                return true;
        }
        public string OrigRetFiledDate { get; set; }
        public bool ShouldSerializeOrigRetFiledDate()
        {
            if (String.IsNullOrEmpty(OrigRetFiledDate))
                return false;
            else
                return true;
        }

      /// <summary>
      /// ResidentialStatus is always written. ConditionsResStatus appears only when non-empty.
      /// </summary>
      public string ResidentialStatus { get; set; } 
      public string ConditionsResStatus { get; set; }
      public bool ShouldSerializeConditionsResStatus()
      {
          if (String.IsNullOrEmpty(ConditionsResStatus))
              return false;
          else
              return true;
      }
      /// <summary>
      /// The whole jurisdiction block is dropped when null. When present, its list is written as
      /// given.
      /// </summary>
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
        
        
      /// <summary>
      /// Both day counts have no predicate, so they appear as 0 when unset.
      /// </summary>
      public long TotalPrStayIndiaPrevYr { get; set; } 
      public long TotalPrStayIndia4PrecYr { get; set; } 
      public string BenefitUs115HFlg { get; set; }
        public bool ShouldSerializeBenefitUs115HFlg()
        {
            if (String.IsNullOrEmpty(BenefitUs115HFlg))
                return false;
            else
                return true;
        }
      public string PortugeseCC5A { get; set; }

      public bool ShouldSerializePortugeseCC5A()
      {
          if (String.IsNullOrEmpty(PortugeseCC5A))
              return false;
          else
              return true;
      }
      /// <summary>
      /// AsseseeRepFlg is always written, even when null. The AssesseeRep object that follows is
      /// dropped only when null. The two are not tied to each other.
      /// </summary>
      public string AsseseeRepFlg { get; set; }
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public AssesseerepJSon AssesseeRep { get; set; }
      /// <summary>
      /// The flag is dropped when blank, and the detail object is dropped when null. Each test is
      /// independent, so setting one does not affect the other.
      /// </summary>
      public string CompDirectorPrvYrFlg { get; set; }
      public bool ShouldSerializeCompDirectorPrvYrFlg()
      {
          if (String.IsNullOrEmpty(CompDirectorPrvYrFlg))
              return false;
          else
              return true;
      }
        
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public CompdirectorprvyrJSon CompDirectorPrvYr { get; set; }
        
        
      /// <summary>
      /// Same flag-and-detail arrangement as the director block above, one for firm partnerships.
      /// </summary>
      public string PartnerInFirmFlg { get; set; }
      public bool ShouldSerializePartnerInFirmFlg()
      {
          if (String.IsNullOrEmpty(PartnerInFirmFlg))
              return false;
          else
              return true;
      }
        
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public PartnerinfirmJSon PartnerInFirm { get; set; }
        
        
      /// <summary>
      /// Same arrangement again, for unlisted shares held.
      /// </summary>
      public string HeldUnlistedEqShrPrYrFlg { get; set; }
      public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg()
      {
          if (String.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg))
              return false;
          else
              return true;
      }
        
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
        
        
      public string NriPEinIndia { get; set; }
      public bool ShouldSerializeNriPEinIndia()
      {
          if (String.IsNullOrEmpty(NriPEinIndia))
              return false;
          else
              return true;
      }
      /// <summary>
      /// ForeignExchangeFlag has no predicate and is always written.
      /// </summary>
      public string ForeignExchangeFlag { get; set; } 

    }
    /// <summary>
    /// The list has no Ignore attribute. A null list is written as null, and an empty list as [].
    /// </summary>
    public class JurisdictionresprevyrJSon 
    { 
      public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; } 
    }
  
  /// <summary>
  /// Both strings are always written for each list entry.
  /// </summary>
  public class JurisdictionresprevyrdtlsJSon 
    { 
      public string JurisdictionResidence { get; set; } 
      public string TIN { get; set; } 
    }
  
  /// <summary>
  /// RepName and RepAddress are always written. Capacity, PAN and Aadhaar are left out when blank.
  /// </summary>
  public class AssesseerepJSon 
    { 
      public string RepName { get; set; } 
      
      public string RepCapacity { get; set; }
      
      public bool ShouldSerializeRepCapacity()
      {
          if (String.IsNullOrEmpty(RepCapacity))
              return false;
          else
              return true;
      }
      public string RepAddress { get; set; } 
      
      public string RepPAN { get; set; }
      
      public bool ShouldSerializeRepPAN()
      {
          if (String.IsNullOrEmpty(RepPAN))
              return false;
          else
              return true;
      }
      public string RepAadhaar { get; set; }
      
      public bool ShouldSerializeRepAadhaar()
      {
          if (String.IsNullOrEmpty(RepAadhaar))
              return false;
          else
              return true;
      }
    }
  
  /// <summary>
  /// Wraps the director list. A null list is written as null, and an empty list as [].
  /// </summary>
  public class CompdirectorprvyrJSon 
    { 
      public List<CompdirectorprvyrdtlJSon> CompDirectorPrvYrDtls { get; set; } 
    }
  
  /// <summary>
  /// NameOfCompany, CompanyType and SharesTypes are always written. PAN and DIN are optional and
  /// dropped when blank.
  /// </summary>
  public class CompdirectorprvyrdtlJSon 
    { 
      public string NameOfCompany { get; set; } 
      public string CompanyType { get; set; } 
      
      public string PAN { get; set; }
      
      public bool ShouldSerializePAN()
      {
          if (String.IsNullOrEmpty(PAN))
              return false;
          else
              return true;
      }
      public string SharesTypes { get; set; } 
      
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
  /// Wraps the partnership list, with the same null and empty handling as the other wrappers.
  /// </summary>
  public class PartnerinfirmJSon 
    { 
      public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; } 
    }
  
  /// <summary>
  /// No predicates here, so both strings are written for every entry, as null if unset.
  /// </summary>
  public class PartnerinfirmdtlJSon 
    { 
      public string NameOfFirm { get; set; } 
      public string PAN { get; set; } 
    }
  
  /// <summary>
  /// Wraps the per-company share holding list.
  /// </summary>
  public class HeldunlistedeqshrpryrJSon 
    { 
      public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; } 
    }
  
  /// <summary>
  /// One company's share movements for the year. The opening and closing balance fields are always
  /// written. Acquisition and transfer details are dropped when zero or blank.
  /// </summary>
  public class HeldunlistedeqshrpryrdtlJSon 
    { 
      public string NameOfCompany { get; set; } 
      public string CompanyType { get; set; } 
      
      public string PAN { get; set; }
      
      public bool ShouldSerializePAN()
      {
          if (String.IsNullOrEmpty(PAN))
              return false;
          else
              return true;
      }
      /// <summary>
      /// Opening balance count and cost have no predicate, so zeros are written.
      /// </summary>
      public long OpngBalNumberOfShares { get; set; } 
      public double OpngBalCostOfAcquisition { get; set; } 
      
      /// <summary>
      /// A count of 0 hides the key. Because the acquisition details are each tested on their own,
      /// some of them can appear while others do not.
      /// </summary>
      public long ShrAcqDurYrNumberOfShares { get; set; }
        
        public bool ShouldSerializeShrAcqDurYrNumberOfShares()
        {
            if (ShrAcqDurYrNumberOfShares != 0)
                return true;
            else
                return false;
        }

        
        public string DateOfSubscrPurchase { get; set; }
        
        public bool ShouldSerializeDateOfSubscrPurchase()
        {
            if (String.IsNullOrEmpty(DateOfSubscrPurchase))
                return false;
            else
                return true;
        }

        
        /// <summary>
        /// The double is compared with exact zero, so 0.0 is left out but any nonzero value, such
        /// as 0.01, is written.
        /// </summary>
        public double FaceValuePerShare { get; set; }
        
        public bool ShouldSerializeFaceValuePerShare()
        {
            if (FaceValuePerShare != 0)
                return true;
            else
                return false;
        }

        /// <summary>
        /// IssuePricePerShare is a long while the nearby prices are doubles. A fractional value
        /// cannot be stored here, and 0 is left out.
        /// </summary>
        public long IssuePricePerShare { get; set; }
        
        public bool ShouldSerializeIssuePricePerShare()
        {
            if (IssuePricePerShare != 0)
                return true;
            else
                return false;
        }

        
        public double PurchasePricePerShare { get; set; }
        
        public bool ShouldSerializePurchasePricePerShare()
        {
            if (PurchasePricePerShare != 0)
                return true;
            else
                return false;
        }

        
        /// <summary>
        /// The transfer count and sale consideration are each suppressed at zero, independently of
        /// each other.
        /// </summary>
        public long ShrTrnfNumberOfShares { get; set; }
        
        public bool ShouldSerializeShrTrnfNumberOfShares()
        {
            if (ShrTrnfNumberOfShares != 0)
                return true;
            else
                return false;
        }

        
        public double ShrTrnfSaleConsideration { get; set; }
        
        public bool ShouldSerializeShrTrnfSaleConsideration()
        {
            if (ShrTrnfSaleConsideration != 0)
                return true;
            else
                return false;
        }

      /// <summary>
      /// The closing balance count and cost are always written, including zeros.
      /// </summary>
      public long ClsngBalNumberOfShares { get; set; } 
      public double ClsngBalCostOfAcquisition { get; set; } 
    }
    /// <summary>
    /// Both children are dropped when null, so a Parta_GEN2JSon with neither set serializes as {}.
    /// </summary>
    public class Parta_GEN2JSon 
    { 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public AuditinfoJSon AuditInfo { get; set; } 
      [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
      public NatofbusJSon NatOfBus { get; set; } 
    }
    public partial class AuditinfoJSon 
    { 
      /// <summary>
      /// AuditinfoJSon is declared partial, so its members may be spread across declarations.
      /// LiableSec44AAflg and IncDclrdUs have no predicate and are always written.
      /// </summary>
      public string LiableSec44AAflg { get; set; } 
        public string IncDclrdUs { get; set; } 
      /// <summary>
      /// The three amount indicators are strings, not numbers. The first two are dropped when
      /// blank.
      /// </summary>
      public string TotalSalesExcOneCr { get; set; }
        
        public bool ShouldSerializeTotalSalesExcOneCr()
        {
            if (String.IsNullOrEmpty(TotalSalesExcOneCr))
                return false;
            else
                return true;
        }

        public string AgrOFAllAmtsRcvd { get; set; }
        public bool ShouldSerializeAgrOFAllAmtsRcvd()
        {
            if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                return false;
            else
                return true;
        }

        /// <summary>
        /// AgrOFAllPayMade has no predicate here, so it is written even when null.
        /// </summary>
        public string AgrOFAllPayMade { get; set; }
    }
}
  }
  }
