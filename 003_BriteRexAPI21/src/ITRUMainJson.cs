/*
 * Defines the object graph that Json.NET writes out as one ITR1 JSON document, or reads one back
 * into. ITRUMainJson is the root; its ITR property holds ITR1, which holds one property per
 * section. Each nested class becomes one JSON object and each property one key, so the output's
 * shape follows the class nesting. During serialization, two mechanisms drop keys: JsonProperty
 * attributes with NullValueHandling.Ignore drop null values, and public ShouldSerializeX methods
 * drop X when it is empty or when a related flag makes it inapplicable. No total or derived figure
 * is computed here; callers set every value, and several schedules share a few small detail types.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
	/// <summary>
	/// The root object. Serializing it gives a JSON object with a single ITR key, which in turn
	/// holds a single ITR1 key. Callers must set both ITR and ITR.ITR1, or the output carries a
	/// null in place of the whole form.
	/// </summary>
	public class ITRUMainJson
	{
		public ITRJson ITR { get; set; }
		/// <summary>
		/// The other section classes are nested inside this class, so outside code refers to them
		/// as ITRUMainJson.ITRJson.SomethingJson.
		/// </summary>
		public class ITRJson
		{
            public ITR1Json ITR1 { get; set; }
			/// <summary>
			/// Sections without an Ignore attribute are written as a JSON null when left unset;
			/// these include CreationInfo, PersonalInfo, FilingStatus, PartA_139_8A, Schedule80GGA,
			/// Schedule80D and Verification. The attributed sections are left out of the output
			/// entirely when null.
			/// </summary>
			public class ITR1Json
			{
				public CreationinfoJson CreationInfo { get; set; }
				public Form_ITR1Json Form_ITR1 { get; set; }
				public PersonalinfoJson PersonalInfo { get; set; }
				public FilingstatusJson FilingStatus { get; set; }
				public PartA_139_8AJson PartA_139_8A { get; set; }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }
                public TaxpaidJSon TaxPaid { get; set; }
				public RefundJSon Refund { get; set; }
				/// <summary>
				/// The JSON key contains a hyphen, which a C# identifier cannot. Without this
				/// mapping the key would be written with an underscore, and reading a document that
				/// uses the hyphenated key would leave this property null.
				/// </summary>
				[JsonProperty("PartB-ATI")]
				public PartB_ATIJson PartB_ATI { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Schedule80gJSon Schedule80G { get; set; }
				/// <summary>
				/// Unlike Schedule80G above, this property and Schedule80D below carry no Ignore
				/// attribute. An unset value therefore still produces the key, with null as its
				/// value.
				/// </summary>
				public Schedule80ggaJSon Schedule80GGA { get; set; }
				public Schedule80dJSon Schedule80D { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TdsonsalariesJSon TDSonSalaries { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TdsonoththansalsJSon TDSonOthThanSals { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ScheduletcsJSon ScheduleTCS { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TaxpaymentsJSon TaxPayments { get; set; }
				public VerificationJSon Verification { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }

			}
			/// <summary>
			/// Every value here is a plain string copied out as set. Digest in particular is not
			/// calculated anywhere in these classes, so whatever the caller stores is what gets
			/// written.
			/// </summary>
			public class CreationinfoJson
			{
				public string SWVersionNo { get; set; }
				public string SWCreatedBy { get; set; }
				public string JSONCreatedBy { get; set; }
				public string JSONCreationDate { get; set; }

				public string Digest { get; set; }
				/// <summary>
				/// The initializer runs for every new instance, so this key is written with the
				/// fixed city even if the caller never assigns it. Json.NET creates the object
				/// before filling it, so a document without this key also leaves the default in
				/// place when read.
				/// </summary>
				public string IntermediaryCity { get; set; } = "Delhi";
			}
			/// <summary>
			/// All five members are strings with no conditions, so each key is always written, as
			/// null when unset.
			/// </summary>
			public class Form_ITR1Json
			{
				public string FormName { get; set; }
				public string Description { get; set; }
				public string AssessmentYear { get; set; }
				public string SchemaVer { get; set; }
				public string FormVer { get; set; }

			}
			public class PersonalinfoJson
			{
				/// <summary>
				/// AssesseeName and Address have no Ignore attribute; leaving either unset writes a
				/// null object under its key.
				/// </summary>
				public AssesseenameJson AssesseeName { get; set; }
				public string PAN { get; set; }
				public AddressJon Address { get; set; }
				public string DOB { get; set; }
				public string EmployerCategory { get; set; }
				public string AadhaarCardNo { get; set; }
				/// <summary>
				/// Json.NET finds this method by its name: ShouldSerialize followed by the property
				/// name. When it returns false, the AadhaarCardNo key is skipped, so both null and
				/// "" are left out rather than written. Renaming the property without renaming this
				/// method silently turns the check off.
				/// </summary>
				public bool ShouldSerializeAadhaarCardNo()
				{
					if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
				}
				public string AadhaarEnrolmentId { get; set; }
				/// <summary>
				/// Follows the same rule as AadhaarCardNo. Both keys are checked independently, so
				/// either, neither or both may appear.
				/// </summary>
				public bool ShouldSerializeAadhaarEnrolmentId()
				{
					if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
				}

				/// <summary>
				/// FirstName and MiddleName are dropped when null or empty. SurNameOrOrgName has no
				/// check, so it is the only name key that always appears.
				/// </summary>
				public class AssesseenameJson
				{
					public string FirstName { get; set; }
					public bool ShouldSerializeFirstName()
					{
						if (string.IsNullOrEmpty(FirstName)) return false; else return true;
					}
					public string MiddleName { get; set; }
					public bool ShouldSerializeMiddleName()
					{
						if (string.IsNullOrEmpty(MiddleName)) return false; else return true;
					}

					public string SurNameOrOrgName { get; set; }

				}
				/// <summary>
				/// ResidenceName, RoadOrStreet and ZipCode use the Ignore attribute, which tests
				/// only for null. An empty string in one of them is still written as "".
				/// </summary>
				public class AddressJon
				{
					public string ResidenceNo { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string ResidenceName { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string RoadOrStreet { get; set; }

					public string LocalityOrArea { get; set; }
					public string CityOrTownOrDistrict { get; set; }
					public string StateCode { get; set; }
					public string CountryCode { get; set; }
					/// <summary>
					/// Numeric, so the key is always written, as 0 when unset. A value read from or
					/// written to JSON cannot keep leading zeros.
					/// </summary>
					public int PinCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string ZipCode { get; set; }
					public int CountryCodeMobile { get; set; }
					/// <summary>
					/// A long is used so that ten-digit numbers such as 9,999,999,999 fit; they
					/// exceed int's maximum of 2,147,483,647. Like CountryCodeMobile, the key is
					/// always written and defaults to 0.
					/// </summary>
					public long MobileNo { get; set; }
					public string EmailAddress { get; set; }
				}

			}
			/// <summary>
			/// SeventhProvisio139 acts as a master switch for the six flag and amount keys below
			/// it. When it is exactly "N", all six are dropped. Any other value, including null,
			/// "n" or "Y", lets each key's own test decide.
			/// </summary>
			public class FilingstatusJson
			{
				/// <summary>
				/// Numeric with no check, so it is always present and written as 0 if the caller
				/// never sets it.
				/// </summary>
				public int ReturnFileSec { get; set; }
				public string NewTaxRegime { get; set; }
				/// <summary>
				/// Dropped when null or empty. A regime choice therefore appears only when the
				/// caller supplies text for it.
				/// </summary>
				public bool ShouldSerializeNewTaxRegime()
				{
					if (string.IsNullOrEmpty(NewTaxRegime))
						return false;
					else
						return true;
				}
				public string SeventhProvisio139 { get; set; }
				public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
				/// <summary>
				/// The comparison is ordinal and case-sensitive. With SeventhProvisio139 null, this
				/// flag is still written even if it is itself null.
				/// </summary>
				public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
				{
					if (this.SeventhProvisio139 == "N") return false; else return true;
				}
				public long AmtSeventhProvisio139i { get; set; }
				/// <summary>
				/// Worked cases with SeventhProvisio139 set to "Y". If the amount is 0 and
				/// DepAmtAggAmtExcd1CrPrYrFlg is "N", the key is dropped. If the amount is 0 and
				/// the flag is "Y", it is written as 0. If the amount is 15000000 and the flag is
				/// "N", it is still written, because a positive amount alone is enough.
				/// </summary>
				public bool ShouldSerializeAmtSeventhProvisio139i()
				{
					if (this.SeventhProvisio139 == "N")
						return false;
					else if (this.AmtSeventhProvisio139i > 0)
						return true;
					else if (this.DepAmtAggAmtExcd1CrPrYrFlg == "Y")
						return true;
					else
						return false;
				}
				public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
				/// <summary>
				/// Follows the same rule as DepAmtAggAmtExcd1CrPrYrFlg: the flag is present unless
				/// the master switch is exactly "N".
				/// </summary>
				public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
				{
					if (this.SeventhProvisio139 == "N")
						return false;
					else
						return true;
				}
				public long AmtSeventhProvisio139ii { get; set; }
				/// <summary>
				/// Unlike the first amount, only the flag counts here. With
				/// IncrExpAggAmt2LkTrvFrgnCntryFlg set to "N" and an amount of 300000, the key is
				/// dropped and the amount never reaches the output.
				/// </summary>
				public bool ShouldSerializeAmtSeventhProvisio139ii()
				{
					if (this.SeventhProvisio139 == "N")
						return false;
					else if (this.IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
						return true;
					else
						return false;
				}
				public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
				/// <summary>
				/// The third flag, again present unless SeventhProvisio139 is exactly "N".
				/// </summary>
				public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
				{
					if (this.SeventhProvisio139 == "N")
						return false;
					else
						return true;
				}
				public long AmtSeventhProvisio139iii { get; set; }
				/// <summary>
				/// Mirrors AmtSeventhProvisio139ii. The amount is written only when its paired flag
				/// IncrExpAggAmt1LkElctrctyPrYrFlg is exactly "Y".
				/// </summary>
				public bool ShouldSerializeAmtSeventhProvisio139iii()
				{
					if (this.SeventhProvisio139 == "N")
						return false;
					else if (this.IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
						return true;
					else
						return false;
				}
				public string ReceiptNo { get; set; }
				/// <summary>
				/// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each dropped on
				/// their own when null or empty. No check ties them to ReturnFileSec.
				/// </summary>
				public bool ShouldSerializeReceiptNo()
				{
					if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true;
				}
				public string NoticeNo { get; set; }
				public bool ShouldSerializeNoticeNo()
				{
					if (string.IsNullOrEmpty(NoticeNo)) return false; else return true;
				}
				public string OrigRetFiledDate { get; set; }
				public bool ShouldSerializeOrigRetFiledDate()
				{
					if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true;
				}
				public string NoticeDateUnderSec { get; set; }
				public bool ShouldSerializeNoticeDateUnderSec()
				{
					if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false; else return true;
				}
			}
			/// <summary>
			/// The plain string keys here are always written. Only the three nested objects
			/// (Applicable_139_8A, UpdatingInc, RetrntoRedCarriedFL) vanish when null, and the
			/// Aadhaar and AY_139_8A strings vanish when empty.
			/// </summary>
			public class PartA_139_8AJson
			{
				public string PAN { get; set; }
				public string Name { get; set; }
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
				public string PreviouslyFiledForThisAY { get; set; }
				public string PreviouslyFiledForThisAY_139_8A { get; set; }
				/// <summary>
				/// PreviouslyFiledForThisAY above has no check and is always written. This sibling
				/// appears only when it holds text.
				/// </summary>
				public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
				{
					if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false; else return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Applicable_139_8AJson Applicable_139_8A { get; set; }

				public string LaidOutIn_139_8A { get; set; }
				public string ITRFormUpdatingInc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public UpdatingIncJson UpdatingInc { get; set; }
				public string UpdatedReturnDuringPeriod { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
				/// <summary>
				/// The initializer gives every new instance this year string. Callers that do not
				/// overwrite it write it as is, and reading a document without the key keeps it.
				/// </summary>
				public string AssessmentYear { get; set; } = "2021";

				/// <summary>
				/// Each reason is wrapped in its own object, so the list serializes as an array of
				/// single-key objects, not an array of strings. A null list is written as null,
				/// because there is no attribute here.
				/// </summary>
				public class UpdatingIncJson
				{
					public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
					public class ReasonsForUpdatingIncDtlsJson
					{
						public string ReasonsForUpdatingIncome { get; set; }
					}
				}
				/// <summary>
				/// UnabsorbedDepreciation is always written. UDYear is dropped when null; its inner
				/// list has no attribute, so a present UDYear with a null list writes that list as
				/// null.
				/// </summary>
				public class RetrntoRedCarriedFLJson
				{
					public string UnabsorbedDepreciation { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public UDYearJson UDYear { get; set; }
					public class UDYearJson
					{
						public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
						/// <summary>
						/// RevisedReturnFile and UpdatedReturnFile are each dropped when empty,
						/// while UnabsorbedDepreciationYear is always written.
						/// </summary>
						public class UnabsorbedDepreciationYearDtlsJson
						{
							public string UnabsorbedDepreciationYear { get; set; }
							public string RevisedReturnFile { get; set; }
							public bool ShouldSerializeRevisedReturnFile()
							{
								if (string.IsNullOrEmpty(RevisedReturnFile)) return false; else return true;
							}
							public string UpdatedReturnFile { get; set; }
							public bool ShouldSerializeUpdatedReturnFile()
							{
								if (string.IsNullOrEmpty(UpdatedReturnFile)) return false; else return true;
							}
						}
					}

				}


				/// <summary>
				/// Only ITRForm is conditional here. AcknowledgementNo and OrigRetFiledDate appear,
				/// possibly as null, whenever this object is present.
				/// </summary>
				public class Applicable_139_8AJson
				{
					public string ITRForm { get; set; }
					public bool ShouldSerializeITRForm()
					{
						if (string.IsNullOrEmpty(ITRForm)) return false; else return true;
					}
					public string AcknowledgementNo { get; set; }

					public string OrigRetFiledDate { get; set; }

				}
			}
            /// <summary>
            /// Every amount is an int, written even when 0 and limited to 2,147,483,647. Nothing
            /// here checks that NetSalary, IncomeFromSal, TotalIncomeOfHP, GrossTotIncome or
            /// TotalIncome agree with their parts; the caller must compute them consistently.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public int GrossSalary { get; set; }
                public int Salary { get; set; }
                public int PerquisitesValue { get; set; }
                public int ProfitsInSalary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }
                public int NetSalary { get; set; }
                public int DeductionUs16 { get; set; }
                public int DeductionUs16ia { get; set; }
                public int EntertainmentAlw16ii { get; set; }
                public int ProfessionalTaxUs16iii { get; set; }
                public int IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// TypeOfHP appears when it has text, or when any house-property figure it governs
                /// is nonzero. For example, with TypeOfHP null and InterestPayable set to 200000,
                /// the key is still written, as null under Json.NET's default null handling. With
                /// all three empty or zero, it is omitted.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP)) return true; else if (GrossRentReceived != 0 || InterestPayable != 0) return true; else return false;
                }
                public int GrossRentReceived { get; set; }
                public int TaxPaidlocalAuth { get; set; }
                public int AnnualValue { get; set; }
                public int StandardDeduction { get; set; }
                public int InterestPayable { get; set; }
                public int ArrearsUnrealizedRentRcvd { get; set; }
                public int TotalIncomeOfHP { get; set; }
                public int IncomeOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public int DeductionUs57iia { get; set; }
                public int GrossTotIncome { get; set; }
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public int TotalIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }

                /// <summary>
                /// The details list is dropped when null, but TotalAllwncExemptUs10 is always
                /// written. It is a stored figure, not a sum of the list.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }
                    public int TotalAllwncExemptUs10 { get; set; }
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// The text key appears only when SalNatureDesc is exactly "OTH". For any
                        /// other code it is left out whatever SalOthNatOfInc holds, because both
                        /// inner branches return false.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH") return true;
                            else
                            {
                                if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return false;
                            }
                        }
                        public int SalOthAmount { get; set; }
                    }
                }
                /// <summary>
                /// The list has no attribute, so an OthersInc object with a null list writes it as
                /// null. The whole object is dropped only when OthersInc itself is null.
                /// </summary>
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike the salary counterpart, this check looks only at its own text and
                        /// ignores OthSrcNatureDesc. Any non-empty value is written.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc)) return false; else return true;
                        }
                        public int OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five int buckets, always written and 0 when unset. No total of them
                            /// is kept here, so any matching sum lives in OthSrcOthAmount as set by
                            /// the caller.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public int Upto15Of6 { get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public int Up16Of12To15Of3 { get; set; }
                                public int Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Carries the same numeric keys as DeductundchapviaJson, plus three UsrType
                /// strings that appear only when non-empty. The two are distinct types, so copying
                /// values between them has to go field by field.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDUsrType)) return false; else return true;
                    }
                    public int Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType)) return false; else return true;
                    }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGA { get; set; }
                    public int Section80GGC { get; set; }
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80UUsrType)) return false; else return true;
                    }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    /// <summary>
                    /// Stored as given and not summed from the sections above, so keeping it equal
                    /// to their total is the caller's job.
                    /// </summary>
                    public int TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has no conditional members; every key is written, with 0 for any section the
                /// caller leaves unset.
                /// </summary>
                public class DeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    public int Section80DD { get; set; }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGA { get; set; }
                    public int Section80GGC { get; set; }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    public int TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// The details list is dropped when null, and the total is always written. As
                /// elsewhere, the total is not derived from the list.
                /// </summary>
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }
                    public int ExemptIncAgriOthUs10Total { get; set; }
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Dropped when empty regardless of NatureDesc, so no text key appears for
                        /// an entry without it.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                        }
                        public int OthAmount { get; set; }
                    }
                }

            }
            /// <summary>
            /// Figures are written exactly as set; no rebate, cess or liability arithmetic happens
            /// here. IntrstPay has no attribute, so leaving it unset writes null rather than four
            /// zeros.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public int TotalTaxPayable { get; set; }
                public int Rebate87A { get; set; }
                public int TaxPayableOnRebate { get; set; }
                public int EducationCess { get; set; }
                public int GrossTaxLiability { get; set; }
                public int Section89 { get; set; }
                public int NetTaxLiability { get; set; }
                public int TotalIntrstPay { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public int TotTaxPlusIntrstPay { get; set; }
                
                public class IntrstpayJson
                {
                    public int IntrstPayUs234A { get; set; }
                    public int IntrstPayUs234B { get; set; }
                    public int IntrstPayUs234C { get; set; }
                    public int LateFilingFee234F { get; set; }
                }

            }
            /// <summary>
            /// TaxesPaid has no attribute and writes null when unset. TotalTaxesPaid and
            /// BalTaxPayable are plain stored ints.
            /// </summary>
            public class TaxpaidJSon
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public int BalTaxPayable { get; set; }
                public class TaxespaidJson
                {
                    public int AdvanceTax { get; set; }
                    public int TDS { get; set; }
                    public int TCS { get; set; }
                    public int SelfAssessmentTax { get; set; }
                    public int TotalTaxesPaid { get; set; }
                }
            }
            /// <summary>
            /// RefundDue is always written, even as 0, and BankAccountDtls is written as null when
            /// unset.
            /// </summary>
            public class RefundJSon
            {
                public int RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// Each account entry writes all four string keys, including UseForRefund, with
                    /// nulls for any that are unset.
                    /// </summary>
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// Amounts here are long, unlike the int used in the other sections. Values above
            /// 2,147,483,647 fit here but would need narrowing to be copied into those int fields.
            /// ScheduleIT1 and ScheduleIT2 are dropped when null; every long is always written.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc { get; set; }
                
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }
                public long AmtPayable { get; set; }
                public long AmtRefundable { get; set; }
                public long LastAmtPayable { get; set; }
                public long Refund { get; set; }
                public long TotRefund { get; set; }
                public long FeeIncUS234F { get; set; }
                public long RegAssessementTAX { get; set; }
                public long AggrLiabilityRefund { get; set; }
                public long AggrLiabilityNoRefund { get; set; }
           
                public long AddtnlIncTax { get; set; }
                public long NetPayable { get; set; }
            
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }

                public long ReleifUS89 { get; set; }
                
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json have the same shape but separate wrapper
                /// types, which gives them the distinct keys TaxPayment1 and TaxPayment2. Both list
                /// ITTaxPaymentsJson items.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                
                    public class TaxPayment1Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }

                    /// <summary>
                    /// Stored as given, not summed from ITTaxPayments.
                    /// </summary>
                    public long Total { get; set; }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }
                    
                    public long Total { get; set; }
                }
                /// <summary>
                /// Shared by both payment schedules, so changing it alters both. Its lowercase slno
                /// property becomes a lowercase key. Unlike TaxpaymentJson below, it uses long
                /// amounts and has no PaymentType.
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    public long slno { get; set; }

                    public string BSRCode { get; set; }

                    public string DateDep { get; set; }

                    public long SrlNoOfChaln { get; set; }

                    public long Amt { get; set; }


                }
                /// <summary>
                /// Total is not computed from the five heads. For example, Salaries 500000 and
                /// IncomeFromOS 20000 give a Total of 520000 only if the caller stores it.
                /// </summary>
                public class HeadOfIncJson
                {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// Each of the four donation categories is dropped when null. The four overall totals
            /// are ints that are always written, 0 when unset.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public int TotalDonationsUs80GCash { get; set; }
                public int TotalDonationsUs80GOtherMode { get; set; }
                public int TotalDonationsUs80G { get; set; }
                public int TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// The four category classes share DoneewithpanJson for their entries. Each list
                /// lacks an attribute, so a present category with a null list writes null for it.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentCash { get; set; }
                    public int TotDon100PercentOtherMode { get; set; }
                    public int TotDon100Percent { get; set; }
                    public int TotEligibleDon100Percent { get; set; }

                }
               
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentNoApprReqdCash { get; set; }
                    public int TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public int TotDon50PercentNoApprReqd { get; set; }
                    public int TotEligibleDon50Percent { get; set; }

                }
                
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentApprReqdCash { get; set; }
                    public int TotDon100PercentApprReqdOtherMode { get; set; }
                    public int TotDon100PercentApprReqd { get; set; }
                    public int TotEligibleDon100PercentApprReqd { get; set; }

                }
                
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentApprReqdCash { get; set; }
                    public int TotDon50PercentApprReqdOtherMode { get; set; }
                    public int TotDon50PercentApprReqd { get; set; }
                    public int TotEligibleDon50PercentApprReqd { get; set; }

                }

                /// <summary>
                /// Every key is written for each donee. AddressDetail uses the AddressdetailJson
                /// type shared with the 80GGA schedule, so it writes null when unset.
                /// </summary>
                public class DoneewithpanJson
                {

                    public string DoneeWithPanName { get; set; }


                    public string DoneePAN { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }

                    public int DonationAmtCash { get; set; }

                    public int DonationAmtOtherMode { get; set; }

                    public int DonationAmt { get; set; }

                    public int EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// The details list is dropped when null, and the four totals are always written.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public int TotalDonationAmtCash80GGA { get; set; }
                public int TotalDonationAmtOtherMode80GGA { get; set; }
                public int TotalDonationsUs80GGA { get; set; }
                public int TotalEligibleDonationAmt80GGA { get; set; }

                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }

                    public string DoneePAN { get; set; }

                    public int DonationAmtCash { get; set; }

                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// The cash date appears only when DonationAmtCash is nonzero. An entry with
                    /// 5000 in cash writes the date, even as null. An entry paid only by other
                    /// modes, with a cash amount of 0, omits the key.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0)
                            return false;
                        else
                            return true;
                    }
                    public int DonationAmtOtherMode { get; set; }

                    public int DonationAmt { get; set; }

                    public int EligibleDonationAmt { get; set; }

                }
            }
            /// <summary>
            /// Sec80DSelfFamSrCtznHealth has no attribute, so an unset value writes null.
            /// </summary>
            public class Schedule80dJSon
            {

                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJSon
                {

                    /// <summary>
                    /// The two flag strings have no checks and are written as null when unset. The
                    /// int amounts beside them always appear, 0 by default.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }

                    public int SelfAndFamily { get; set; }

                    public int HealthInsPremSlfFam { get; set; }

                    public int PrevHlthChckUpSlfFam { get; set; }

                    public int SelfAndFamilySeniorCitizen { get; set; }
                    public int HlthInsPremSlfFamSrCtzn { get; set; }
                    public int PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public int MedicalExpSlfFamSrCtzn { get; set; }

                    public string ParentsSeniorCitizenFlag { get; set; }

                    public int Parents { get; set; }

                    public int HlthInsPremParents { get; set; }

                    public int PrevHlthChckUpParents { get; set; }

                    public int ParentsSeniorCitizen { get; set; }

                    public int HlthInsPremParentsSrCtzn { get; set; }

                    public int PrevHlthChckUpParentsSrCtzn { get; set; }

                    public int MedicalExpParentsSrCtzn { get; set; }

                    /// <summary>
                    /// Stored as given; not derived from the premium, check-up or expense amounts
                    /// above.
                    /// </summary>
                    public int EligibleAmountOfDedn { get; set; }
                }
            }
            /// <summary>
            /// TotalTDSonSalaries is a stored int, separate from the list, and the list itself
            /// writes null when unset.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }

                public int TotalTDSonSalaries { get; set; }

                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public int IncChrgSal { get; set; }

                    public int TotalTDSSal { get; set; }
                }
            }
            /// <summary>
            /// Like the salary schedule, the total here is stored, not summed, and each entry names
            /// its deductor through the shared EmployerordeductororcollectdetlJson type.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public int TotalTDSonOthThanSals { get; set; }
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int AmtForTaxDeduct { get; set; }

                    public string DeductedYr { get; set; }
                    public int TotTDSOnAmtPaid { get; set; }

                    public int ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }
            }
            /// <summary>
            /// Each tenant entry writes every key except AadhaarofTenant, which is dropped when
            /// null or empty.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public int TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {

                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
                    }
                    public string NameOfTenant { get; set; }

                    public int GrsRcptToTaxDeduct { get; set; }

                    public string DeductedYr { get; set; }

                    public int TDSDeducted { get; set; }

                    public int TDSClaimed { get; set; }
                }
            }
            /// <summary>
            /// Entries reuse EmployerordeductororcollectdetlJson for the collector details; the
            /// total and the list are independent values.
            /// </summary>
            public class ScheduletcsJSon
            {
                public int TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }

                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public int AmtTaxCollected { get; set; }

                    public string CollectedYr { get; set; }

                    public int TotalTCS { get; set; }

                    public int AmtTCSClaimedThisYear { get; set; }
                }
            }
            /// <summary>
            /// PaymentType is dropped when empty; the other entry keys are always written.
            /// SrlNoOfChaln and Amt are ints here but longs in ITTaxPaymentsJson.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public int TotalTaxPayments { get; set; }

                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) return false; else return true;
                    }
                    public string BSRCode { get; set; }

                    public string DateDep { get; set; }

                    public int SrlNoOfChaln { get; set; }

                    public int Amt { get; set; }
                }
            }
            /// <summary>
            /// Every key is written. Declaration has no attribute, so it appears as null when
            /// unset.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJson Declaration { get; set; }

                public string Capacity { get; set; }

                public string Place { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }

                    public string FatherName { get; set; }

                    public string AssesseeVerPAN { get; set; }


                }
            }
            /// <summary>
            /// Dropped as a whole by the Ignore attribute on ITR1Json.TaxReturnPreparer when null;
            /// once present, all three keys are written, with ReImbFrmGov 0 by default.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }

                public int ReImbFrmGov { get; set; }

            }
            /// <summary>
            /// Shared by DoneewithpanJson and DonationDtlsSciRsrchRuralDevJson, so a change here
            /// alters both donation schedules. PinCode is an int, written as 0 when unset.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public int PinCode { get; set; }

            }
            /// <summary>
            /// Used by the TDS on salary, TDS on other income and TCS entries alike, so renaming a
            /// member changes the JSON key in all three schedules.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }

                public string EmployerOrDeductorOrCollecterName { get; set; }

            }

        }

    }
}
