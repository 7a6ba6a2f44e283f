/*
 * Defines the object graph that Newtonsoft.Json writes out as, or reads back from, one ITR3 return
 * document. ITR3_22MainJson holds ITR, ITR holds ITR3, and ITR3 holds one property per section,
 * each typed by a nested class. The classes hold no logic beyond deciding which keys appear. That
 * is settled two ways: [JsonProperty(NullValueHandling = Ignore)] drops a property whose value is
 * null, and Json.NET's ShouldSerialize convention calls a parameterless bool method per property
 * and skips the key when it returns false. Callers fill the graph and serialize the root object.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
		/// <summary>
		/// The ITR key here and the ITR3 key inside it give the output its two outer levels, so
		/// every section sits under ITR.ITR3 in the JSON.
		/// </summary>
		public ITRJSon ITR { get; set; }
		public partial class ITRJSon
		{
			public ITR3JSon ITR3 { get; set; }
			/// <summary>
			/// Properties without the Ignore attribute are written even when null, as JSON null
			/// under default serializer settings, so leaving them unset still emits their keys.
			/// These are CreationInfo, Form_ITR3, PartA_GEN1, PartA_GEN2, PARTA_BS, PARTA_PL,
			/// ITR3ScheduleBP, ScheduleCYLA, ScheduleBFLA, ScheduleVIA, PartB_TI, PartB_TTI and
			/// Verification.
			/// </summary>
			public class ITR3JSon
			{
				public CreationinfoJSon CreationInfo { get; set; }

				public Form_ITR3JSon Form_ITR3 { get; set; }

				public Parta_GEN1JSon PartA_GEN1 { get; set; }
				public Parta_GEN2JSon PartA_GEN2 { get; set; }
				public PARTA_BSJSon PARTA_BS { get; set; }
				
				/// <summary>
				/// Ignore acts only on a null reference: a section that is assigned but left
				/// unfilled is still written with its members. To leave a section out of the
				/// output, callers must keep it null.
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
				public Schedule80GGAJson Schedule80GGA { get; set; }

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
				/// The JSON key contains a hyphen, which a C# identifier cannot, so the attribute
				/// maps PartB_TI to "PartB-TI" for both writing and reading. It sets no
				/// NullValueHandling, so a null value here is still written.
				/// </summary>
				[JsonProperty("PartB-TI")]
				public PartB_TIJson PartB_TI { get; set; }
				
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
			/// <summary>
			/// This class has no ShouldSerialize methods, so all six strings are written, with
			/// unset ones appearing as null under default settings.
			/// </summary>
			public class CreationinfoJSon
			{
				public string SWVersionNo { get; set; }

				public string SWCreatedBy { get; set; }

				public string JSONCreatedBy { get; set; }

				public string JSONCreationDate { get; set; }

				public string Digest { get; set; }

				/// <summary>
				/// The initializer runs when the object is constructed, so the key carries "Delhi"
				/// unless a caller overwrites it. When reading a document that lacks this key, the
				/// same value stays in place.
				/// </summary>
				public string IntermediaryCity { get; set; } = "Delhi";
			}
			/// <summary>
			/// No member is guarded, so all five strings are always written.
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
			/// Neither member has the Ignore attribute, so a null PersonalInfo or FilingStatus is
			/// written as null rather than dropped.
			/// </summary>
			public class Parta_GEN1JSon
			{
				public PersonalinfoJSon PersonalInfo { get; set; }

				public FilingstatusJSon FilingStatus { get; set; }

			}
			/// <summary>
			/// The guarded strings use string.IsNullOrEmpty, so both null and "" drop their key.
			/// PAN, DOB and Status have no guard and are written as given.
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
				/// Json.NET finds this method by its name, ShouldSerialize followed by the exact
				/// property name, and calls it before writing AadhaarCardNo. Renaming the property
				/// without renaming the method silently stops the check. These methods have no
				/// effect when reading JSON.
				/// </summary>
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

				public string DateofBusCommencement { get; set; }

				public bool ShouldSerializeDateofBusCommencement()
				{
					if (string.IsNullOrEmpty(DateofBusCommencement))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// FirstName and MiddleName are dropped when null or empty, while SurNameOrOrgName is
			/// always written. A name with only SurNameOrOrgName set therefore produces a single
			/// key.
			/// </summary>
			public class AssesseenameJSon
			{
				public string FirstName { get; set; }

				public bool ShouldSerializeFirstName()
				{
					if (string.IsNullOrEmpty(FirstName))
						return false;
					else
						return true;
				}

				public string MiddleName { get; set; }

				public bool ShouldSerializeMiddleName()
				{
					if (string.IsNullOrEmpty(MiddleName))
						return false;
					else
						return true;
				}

				public string SurNameOrOrgName { get; set; }
			}
			/// <summary>
			/// Inclusion rules differ per field: some use string.IsNullOrEmpty, some
			/// Shared.IsValidText, one uses both, and the numbers test for zero.
			/// CityOrTownOrDistrict, StateCode, CountryCode, CountryCodeMobile, MobileNo and
			/// EmailAddress have no test and are always written.
			/// </summary>
			public class AddressJSon
			{
				public string ResidenceNo { get; set; }

				/// <summary>
				/// The decision rests wholly on Shared.IsValidText, with no emptiness test
				/// beforehand. Whatever that method returns for null or empty input decides whether
				/// the key appears.
				/// </summary>
				public bool ShouldSerializeResidenceNo()
				{
					if (Shared.IsValidText(ResidenceNo))
						return true;
					else
						return false;
				}

				public string ResidenceName { get; set; }

				/// <summary>
				/// The IsNullOrEmpty test runs first, so Shared.IsValidText only ever sees
				/// non-empty text here. The key is written only when both checks pass.
				/// </summary>
				public bool ShouldSerializeResidenceName()
				{
					if (string.IsNullOrEmpty(ResidenceName))
						return false;
					else
					{
						if (Shared.IsValidText(ResidenceName))
							return true;
						else
							return false;
					}
				}

				public string RoadOrStreet { get; set; }

				public bool ShouldSerializeRoadOrStreet()
				{
					if (string.IsNullOrEmpty(RoadOrStreet))
						return false;
					else
					{
						if (Shared.IsValidText(RoadOrStreet))
							return true;
						else
							return false;
					}
				}

				public string LocalityOrArea { get; set; }

				public bool ShouldSerializeLocalityOrArea()
				{
					// Like ResidenceNo, this relies only on Shared.IsValidText, with no emptiness
					// test first.
					if (Shared.IsValidText(LocalityOrArea))
						return true;
					else
						return false;
				}

				public string CityOrTownOrDistrict { get; set; }

				public string StateCode { get; set; }

				public string CountryCode { get; set; }

				/// <summary>
				/// A long cannot be null, so zero means unset. A PinCode of 0 drops the key, while
				/// any other value, including a negative one, is written. Reading a document
				/// without PinCode also leaves 0, so absent and zero cannot be told apart.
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
				/// ZipCode is a string, so the test is for null or empty rather than for zero as
				/// with PinCode.
				/// </summary>
				public string ZipCode { get; set; }

				public bool ShouldSerializeZipCode()
				{
					if (string.IsNullOrEmpty(ZipCode))
						return false;
					else
						return true;
				}

				/// <summary>
				/// A null Phone drops the key. A non-null Phone writes both of its members.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public PhoneJSon Phone { get; set; }

				/// <summary>
				/// CountryCodeMobile and MobileNo have no guard, so they are written even at 0,
				/// unlike the secondary pair below.
				/// </summary>
				public long CountryCodeMobile { get; set; }

				public long MobileNo { get; set; }

                public long CountryCodeMobileNoSec { get; set; }

                /// <summary>
                /// Each secondary field is tested on its own. A country code with a zero number, or
                /// the reverse, therefore writes one key without the other.
                /// </summary>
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

				public string EmailAddress { get; set; }

				public string EmailAddressSec { get; set; }

				public bool ShouldSerializeEmailAddressSec()
				{
					if (string.IsNullOrEmpty(EmailAddressSec))
						return false;
					else
						return true;
				}
			}
			public class PhoneJSon
			{
				/// <summary>
				/// STDcode has no zero test, so it is written as 0 whenever Phone is present.
				/// </summary>
				public long STDcode { get; set; }

				public string PhoneNo { get; set; }
			}
			/// <summary>
			/// Flags and amounts come in pairs: the flag is tested with IsNullOrEmpty and the
			/// amount against zero, each independently. For example, DepAmtAggAmtExcd1CrPrYrFlg "Y"
			/// with AmtSeventhProvisio139i 0 writes the flag but not the amount.
			/// </summary>
			public class FilingstatusJSon
			{
				public long ReturnFileSec { get; set; }

				public string NewTaxRegime { get; set; }

				public bool ShouldSerializeNewTaxRegime()
				{
					if (string.IsNullOrEmpty(NewTaxRegime))
						return false;
					else
						return true;
				}

               
                /// <summary>
                /// Unlike NewTaxRegime above, which is dropped when empty, OptingNewTaxRegime has
                /// no guard and is written even at 0.
                /// </summary>
                public long OptingNewTaxRegime { get; set; }

                public string Form10IEDate { get; set; }

				public bool ShouldSerializeForm10IEDate()
				{
					if (string.IsNullOrEmpty(Form10IEDate))
						return false;
					else
						return true;
				}

				/// <summary>
				/// Zero drops the key, so an acknowledgement number must be non-zero to appear.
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
				/// This flag is always written, and its value also decides whether
				/// clauseiv7provisio139i appears.
				/// </summary>
				public string SeventhProvisio139 { get; set; }

				public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

				public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
				{
					if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
						return false;
					else
						return true;
				}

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
					if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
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
					if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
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
                
                public string clauseiv7provisio139i { get; set; }

                /// <summary>
                /// The test reads SeventhProvisio139, not this property. The key is omitted only
                /// when that flag is exactly "N". A null flag, "Y" or any other value keeps the
                /// key, and it is then written even if clauseiv7provisio139i itself is null.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null list drops the key, but an empty list is not null and is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// Both members of each entry are written; an amount of 0 still appears.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }

                public string NoticeNo { get; set; }

				public bool ShouldSerializeNoticeNo()
				{
					if (string.IsNullOrEmpty(NoticeNo))
						return false;
					else
						return true;
				}

				public string NoticeDate { get; set; }

				public bool ShouldSerializeNoticeDate()
				{
					if (string.IsNullOrEmpty(NoticeDate))
						return false;
					else
						return true;
				}

				public string ReceiptNo { get; set; }

				public bool ShouldSerializeReceiptNo()
				{
					if (string.IsNullOrEmpty(ReceiptNo))
						return false;
					else
						return true;
				}

				public string OrigRetFiledDate { get; set; }

				public bool ShouldSerializeOrigRetFiledDate()
				{
					if (string.IsNullOrEmpty(OrigRetFiledDate))
						return false;
					else
						return true;
				}

				/// <summary>
				/// ResidentialStatus has no guard and is written even when null.
				/// </summary>
				public string ResidentialStatus { get; set; }

				public string ConditionsResStatus { get; set; }

				public bool ShouldSerializeConditionsResStatus()
				{
					if (string.IsNullOrEmpty(ConditionsResStatus))
						return false;
					else
						return true;
				}
				/// <summary>
				/// When this is null, the key is omitted. When present, its inner list has no
				/// attribute, so a null list inside is written as null.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }

				/// <summary>
				/// Both stay counts are always written, with 0 included.
				/// </summary>
				public long TotalPrStayIndiaPrevYr { get; set; }

				public long TotalPrStayIndia4PrecYr { get; set; }

				public string BenefitUs115HFlg { get; set; }

				public bool ShouldSerializeBenefitUs115HFlg()
				{
					if (string.IsNullOrEmpty(BenefitUs115HFlg))
						return false;
					else
						return true;
				}

				public string PortugeseCC5A { get; set; }

				public bool ShouldSerializePortugeseCC5A()
				{
					if (string.IsNullOrEmpty(PortugeseCC5A))
						return false;
					else
						return true;
				}

				/// <summary>
				/// This flag is always written, and AssesseeRep is dropped only when null. The two
				/// are independent: a flag with no details object writes just the flag.
				/// </summary>
				public string AsseseeRepFlg { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AssesseerepJSon AssesseeRep { get; set; }

				/// <summary>
				/// This flag and the CompDirectorPrvYr object below are checked separately. An
				/// empty flag drops only the flag key, and a non-null details object is still
				/// written. The same pairing holds for PartnerInFirmFlg and
				/// HeldUnlistedEqShrPrYrFlg.
				/// </summary>
				public string CompDirectorPrvYrFlg { get; set; }

				public bool ShouldSerializeCompDirectorPrvYrFlg()
				{
					if (string.IsNullOrEmpty(CompDirectorPrvYrFlg))
						return false;
					else
						return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CompdirectorprvyrJSon CompDirectorPrvYr { get; set; }

				public string PartnerInFirmFlg { get; set; }

				public bool ShouldSerializePartnerInFirmFlg()
				{
					if (string.IsNullOrEmpty(PartnerInFirmFlg))
						return false;
					else
						return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public PartnerinfirmJSon PartnerInFirm { get; set; }

				public string HeldUnlistedEqShrPrYrFlg { get; set; }

				public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg()
				{
					if (string.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg))
						return false;
					else
						return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }

				/// <summary>
				/// Both NRI flags are omitted when null or empty and are otherwise written as
				/// given.
				/// </summary>
				public string NriPEinIndia { get; set; }

				public bool ShouldSerializeNriPEinIndia()
				{
					if (string.IsNullOrEmpty(NriPEinIndia))
						return false;
					else
						return true;
				}

				public string NriSEPinIndia { get; set; }

				public bool ShouldSerializeNriSEPinIndia()
				{
					if (string.IsNullOrEmpty(NriSEPinIndia))
						return false;
					else
						return true;
				}

                /// <summary>
                /// These three fields have no guard, so they appear in every output, with 0 or null
                /// values included.
                /// </summary>
                public long AggrPaymentTransac { get; set; }

                public long NumberOfUsers { get; set; }

                public string ForeignExchangeFlag { get; set; }
            }
			/// <summary>
			/// The list has no Ignore attribute, so a wrapper with a null list writes a null value
			/// rather than dropping the key.
			/// </summary>
			public class JurisdictionresprevyrJSon
			{
				public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
			}
			public class JurisdictionresprevyrdtlsJSon
			{
				public string JurisdictionResidence { get; set; }
				public string TIN { get; set; }
			}
			/// <summary>
			/// RepName and RepAddress are always written. The capacity, PAN and Aadhaar fields are
			/// dropped when null or empty.
			/// </summary>
			public class AssesseerepJSon
			{
				public string RepName { get; set; }

				public string RepCapacity { get; set; }

				public bool ShouldSerializeRepCapacity()
				{
					if (string.IsNullOrEmpty(RepCapacity))
						return false;
					else
						return true;
				}

				public string RepAddress { get; set; }

				public string RepPAN { get; set; }

				public bool ShouldSerializeRepPAN()
				{
					if (string.IsNullOrEmpty(RepPAN))
						return false;
					else
						return true;
				}

				public string RepAadhaar { get; set; }

				public bool ShouldSerializeRepAadhaar()
				{
					if (string.IsNullOrEmpty(RepAadhaar))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// This is a wrapper that only holds the list of entries. A null list inside is written
			/// as null.
			/// </summary>
			public class CompdirectorprvyrJSon
			{
				public List<CompdirectorprvyrdtlJSon> CompDirectorPrvYrDtls { get; set; }
			}
			/// <summary>
			/// PAN and DIN are dropped when null or empty, while NameOfCompany, CompanyType and
			/// SharesTypes are always written.
			/// </summary>
			public class CompdirectorprvyrdtlJSon
			{
				public string NameOfCompany { get; set; }

				public string CompanyType { get; set; }

				public string PAN { get; set; }

				public bool ShouldSerializePAN()
				{
					if (string.IsNullOrEmpty(PAN))
						return false;
					else
						return true;
				}

				public string SharesTypes { get; set; }

				public string DIN { get; set; }

				public bool ShouldSerializeDIN()
				{
					if (string.IsNullOrEmpty(DIN))
						return false;
					else
						return true;
				}
			}
			public class PartnerinfirmJSon
			{
				public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
			}
			/// <summary>
			/// Neither member has a guard, so both appear for every entry.
			/// </summary>
			public class PartnerinfirmdtlJSon
			{
				public string NameOfFirm { get; set; }

				public string PAN { get; set; }
			}
			/// <summary>
			/// This wrapper mirrors the other detail wrappers, holding only the list of holdings.
			/// </summary>
			public class HeldunlistedeqshrpryrJSon
			{
				public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
			}
			public partial class HeldunlistedeqshrpryrdtlJSon
			{
				/// <summary>
				/// In each holding entry, only PAN and ShrAcqDurYrNumberOfShares can be dropped.
				/// The opening-balance figures and DateOfSubscrPurchase are always written,
				/// including 0 and null.
				/// </summary>
				public string NameOfCompany { get; set; }

				public string CompanyType { get; set; }

				public string PAN { get; set; }

				public bool ShouldSerializePAN()
				{
					if (string.IsNullOrEmpty(PAN))
						return false;
					else
						return true;
				}

				public long OpngBalNumberOfShares { get; set; }

				public long OpngBalCostOfAcquisition { get; set; }

				public long ShrAcqDurYrNumberOfShares { get; set; }

				/// <summary>
				/// For example, opening with 100 shares and buying none in the year gives
				/// ShrAcqDurYrNumberOfShares 0. That key is then omitted, while
				/// OpngBalNumberOfShares 100 is still written.
				/// </summary>
				public bool ShouldSerializeShrAcqDurYrNumberOfShares()
				{
					if (ShrAcqDurYrNumberOfShares != 0)
						return true;
					else
						return false;
				}

				/// <summary>
				/// This field has no guard, so it is written as null when no date is set.
				/// </summary>
				public string DateOfSubscrPurchase { get; set; }
			}
        }
    }
}
