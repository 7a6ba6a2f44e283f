/*
 * Describes part of the JSON form of a return document as Newtonsoft.Json data classes.
 * Schedule80_IB and Schedule80_IC entries pair a location or description code with a list of
 * deduction amounts. ScheduleVIA holds flat per-section figures, and ScheduleSI, ScheduleEI and
 * SchedulePTI hold their own row lists and totals. Serialization is controlled only by attributes
 * and ShouldSerialize methods: object and list properties marked NullValueHandling.Ignore vanish
 * when null, long properties are always written (0 when unset), and a zero SplTaxIncome or an
 * empty string flag is dropped. Nothing here computes totals, so whoever fills the tree must set
 * them.
 */
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
			public partial class Schedule80_IBJSon
			{
				public partial class DeductMinOilUs80_IB_9_UndJSon
				{
					/// <summary>
					/// A null list drops the Sch80DeductAmtDtls key entirely, but an empty list
					/// still serializes as [].
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				/// <summary>
				/// With no JsonProperty names, the JSON keys are the property names as written, so
				/// renaming a property here changes the output.
				/// </summary>
				public class DeductHousUs80_IB_10_UndJSon
				{
					/// <summary>
					/// This string has no attribute, so whether a null code is written depends on
					/// the serializer settings, unlike the list below, which is always skipped when
					/// null.
					/// </summary>
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductColdChainUs80_IB_11_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductFruitVegUs80_IB_11A_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductFoodGrainUs80_IB_11A_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductRurHospUs80_IB_11B_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductHospAnyAreaUs80IB_11C_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				/// <summary>
				/// Each element carries one amount, and nothing in this code sums the elements of a
				/// list.
				/// </summary>
				public class Sch80DeductAmtDtlsJson
				{
					public long DeductAmountSec80 { get; set; }
				}
			}
			/// <summary>
			/// Every sub-object is omitted when null, while TotSchedule80_IC, being a long, is
			/// always emitted.
			/// </summary>
			public class Schedule80_ICJSon
			{
				/// <summary>
				/// The section code has no null handling of its own, so the serializer settings
				/// decide whether null appears.
				/// </summary>
				public string Sch80SectionCode { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductInNorthEastJSon DeductInNorthEast { get; set; }
				/// <summary>
				/// This total is not derived from the nested lists. With Sikkim amounts 100 and 50,
				/// it stays 0 unless the caller sets 150 itself.
				/// </summary>
				public long TotSchedule80_IC { get; set; }
				public class DeductInSikkim_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductInHimachalP_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				public class DeductInUttaranchal_UndJSon
				{
					public string Sch80LocOrDescCode { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
				}
				/// <summary>
				/// Every Sch80DeductAmtDtlsJson inside Schedule80_ICJSon, including those in
				/// DeductInNorthEastJSon, resolves to this nested type and not to the
				/// Schedule80_IBJSon one. The JSON shape is identical, but the C# types differ, so
				/// a list of one cannot be assigned to a property of the other.
				/// </summary>
				public class Sch80DeductAmtDtlsJson
				{
					public long DeductAmountSec80 { get; set; }
				}
				/// <summary>
				/// Groups seven per-state entries of the same code-plus-amounts shape. A state left
				/// null is omitted, so a consumer sees only the states that were set.
				/// </summary>
				public class DeductInNorthEastJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Assam_UndJson Assam_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Manipur_UndJson Manipur_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Mizoram_UndJson Mizoram_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Meghalaya_UndJson Meghalaya_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Nagaland_UndJson Nagaland_Und { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Tripura_UndJson Tripura_Und { get; set; }
					/// <summary>
					/// This total is always written and is not calculated from the seven state
					/// entries.
					/// </summary>
					public long TotDeductInNorthEast { get; set; }
					public class Assam_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class ArunachalPradesh_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class Manipur_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class Mizoram_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class Meghalaya_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class Nagaland_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					public class Tripura_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
				}
			}
			/// <summary>
			/// Two parallel blocks with almost the same section fields, each dropped when null.
			/// </summary>
			public class ScheduleVIAJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }
				/// <summary>
				/// This block alone has Section80MDtls. Otherwise its long fields match
				/// DeductUndChapVIAJSon key for key.
				/// </summary>
				public class UsrDeductUndChapVIAJSon
				{
					public long Section80G { get; set; }
					public long Section80GGA { get; set; }
					public long Section80GGB { get; set; }
					public long Section80GGC { get; set; }
					/// <summary>
					/// The part totals and TotalChapVIADeductions are plain properties. No code
					/// here adds the section values into them.
					/// </summary>
					public long TotPartBchapterVIA { get; set; }
					public long Section80IA { get; set; }
					public long Section80IAB { get; set; }
					public long Section80IAC { get; set; }
					public long Section80IBA { get; set; }
					public long Section80IB { get; set; }
					public long Section80IC { get; set; }
					public long Section80JJA { get; set; }
					public long Section80JJAA { get; set; }
					public long Section80LA { get; set; }
					public long Section80LA_1A { get; set; }
					/// <summary>
					/// The detail rows and the Section80M, Section80M_OS and Section80M_BP figures
					/// are serialized independently, and nothing ties their sums together.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<Section80MDtlsJson> Section80MDtls { get; set; }
					public long Section80M { get; set; }
					public long Section80M_OS { get; set; }
					public long Section80M_BP { get; set; }
					public long Section80PA { get; set; }
					public long TotPartCchapterVIA { get; set; }
					public long TotalChapVIADeductions { get; set; }
					public class Section80MDtlsJson
					{
						/// <summary>
						/// The date is carried as a free string, and no format is enforced by this
						/// class.
						/// </summary>
						public string Section80MDate { get; set; }
						public long Section80MAmnt { get; set; }
						public string Section80MType { get; set; }
					}
				}
				/// <summary>
				/// An object serialized from this class never contains Section80MDtls, because the
				/// property does not exist here.
				/// </summary>
				public class DeductUndChapVIAJSon
				{
					public long Section80G { get; set; }
					public long Section80GGA { get; set; }
					public long Section80GGB { get; set; }
					public long Section80GGC { get; set; }
					public long TotPartBchapterVIA { get; set; }
					public long Section80IA { get; set; }
					public long Section80IAB { get; set; }
					public long Section80IAC { get; set; }
					public long Section80IBA { get; set; }
					public long Section80IB { get; set; }
					public long Section80IC { get; set; }
					public long Section80JJA { get; set; }
					public long Section80JJAA { get; set; }
					public long Section80LA { get; set; }
					public long Section80LA_1A { get; set; }
					public long Section80M { get; set; }
					public long Section80M_OS { get; set; }
					public long Section80M_BP { get; set; }
					public long Section80PA { get; set; }
					public long TotPartCchapterVIA { get; set; }
					public long TotalChapVIADeductions { get; set; }
				}
			}
			/// <summary>
			/// Holds special-rate rows and their totals. A null row list is omitted, while both
			/// totals are always written.
			/// </summary>
			public class ScheduleSIJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public System.Collections.Generic.List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
				/// <summary>
				/// These totals are not computed from SplCodeRateTax, so the caller must keep them
				/// in step with the rows.
				/// </summary>
				public long TotSplRateInc { get; set; }
				public long TotSplRateIncTax { get; set; }
			}
			public class SplCodeRateTaxJSon
			{
				/// <summary>
				/// As an object, the value is written according to its runtime type: a string
				/// becomes a JSON string and a number a JSON number. Read back, it comes out as a
				/// primitive or a JToken rather than a fixed type.
				/// </summary>
				public object SecCode { get; set; }
				/// <summary>
				/// A double, so fractional rates such as 1.5 round-trip unchanged.
				/// </summary>
				public double SplRatePercent { get; set; }
				public long SplRateInc { get; set; }
				public long SplRateIncTax { get; set; }
				public long SplTaxIncome { get; set; }
				/// <summary>
				/// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the property
				/// name. With SplTaxIncome 0 the key is left out, while 500 or -20 is written. On
				/// reading, a missing key simply leaves the property at 0.
				/// </summary>
				public bool ShouldSerializeSplTaxIncome()
				{
					if (SplTaxIncome != 0)
						return true;
					else
						return false;
				}
			}
			/// <summary>
			/// The long fields are always emitted. The three detail objects are omitted when null.
			/// </summary>
			public class ScheduleEIJSon
			{
				public long InterestInc { get; set; }
				public long GrossAgriRecpt { get; set; }
				public long ExpIncAgri { get; set; }
				public long UnabAgriLossPrev8 { get; set; }
				public long NetAgriIncRelateToRule7 { get; set; }
				public long NetAgriIncOrOthrIncRule7 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthersIncJSon OthersInc { get; set; }
				/// <summary>
				/// This long and the OthersInc object above are separate keys that are serialized
				/// side by side, and neither one is derived from the other.
				/// </summary>
				public long Others { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
				public long IncChrgblAsPerDTAA { get; set; }
				public long PassThrIncNotChrgblTax { get; set; }
				public long TotalExemptInc { get; set; }
			}
			/// <summary>
			/// Only a wrapper around the row list, so a null list produces an empty object {}.
			/// </summary>
			public class ExcNetAgriIncJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public System.Collections.Generic.List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }
			}
			public class ExcNetAgriIncDtlsJSon
			{
				public string NameOfDistrict { get; set; }
				/// <summary>
				/// A numeric PIN is stored as a long, so leading zeros cannot be kept, and an unset
				/// value is written as 0.
				/// </summary>
				public long PinCode { get; set; }
				/// <summary>
				/// A double, so fractional land measures are allowed, and no unit is enforced here.
				/// </summary>
				public double MeasurementOfLand { get; set; }
				public string AgriLandOwnedFlag { get; set; }
				public string AgriLandIrrigatedFlag { get; set; }
			}
			public class IncNotChrgblAsPerDTAAJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public System.Collections.Generic.List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
			}
			/// <summary>
			/// Three of the string fields are guarded by ShouldSerialize methods. CountryName,
			/// CountryCode and HeadOfIncome have no guard and are always written, subject to the
			/// null settings.
			/// </summary>
			public class IncNotChrgblAsPerDTAADtlsJSon
			{
				public long AmountOfIncome { get; set; }
				public string NatureOfIncome { get; set; }
				/// <summary>
				/// NatureOfIncome is left out when it is null or an empty string, and written when
				/// it is something like "X". If the property is renamed without renaming this
				/// method, the guard silently stops applying.
				/// </summary>
				public bool ShouldSerializeNatureOfIncome()
				{
					if (string.IsNullOrEmpty(NatureOfIncome))
						return false;
					else
						return true;
				}
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ArticleOfDTAA { get; set; }
				/// <summary>
				/// Uses the same null-or-empty rule for ArticleOfDTAA.
				/// </summary>
				public bool ShouldSerializeArticleOfDTAA()
				{
					if (string.IsNullOrEmpty(ArticleOfDTAA))
						return false;
					else
						return true;
				}
				public string HeadOfIncome { get; set; }
				public string TRCFlag { get; set; }
				/// <summary>
				/// TRCFlag follows the same rule, so "" and null both produce no key at all.
				/// </summary>
				public bool ShouldSerializeTRCFlag()
				{
					if (string.IsNullOrEmpty(TRCFlag))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// Holds a list of per-business rows. A null list omits the key.
			/// </summary>
			public class SchedulePTIJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public System.Collections.Generic.List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
				/// <summary>
				/// Each row keeps three strings plus optional income blocks, and every block is
				/// dropped when null.
				/// </summary>
				public class SchedulePTIDtlsJson
				{
					public string InvstmntCvrdUs115UA115UB { get; set; }
					public string BusinessName { get; set; }
					public string BusinessPAN { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeJson IncFromHP { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncClmdPTIJson IncClmdPTI { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
					/// <summary>
					/// IncOthSrc, OS_Dividend and OS_Others share the three-field type. Only
					/// IncFromHP uses the four-field type that includes CurrYrLossShareByInvstFund.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
					public class SchedulePTITypeJson
					{
						public long AmountOfInc { get; set; }
						public long CurrYrLossShareByInvstFund { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					/// <summary>
					/// All six capital gains entries have the same four-field shape and are each
					/// omitted when null.
					/// </summary>
					public class CapitalGainsPTIJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson ShortTermCG { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson STCG_Sec111A { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson STCG_Others { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LongTermCG { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LTCG_Sec112A { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeJson LTCG_Others { get; set; }
					}
					/// <summary>
					/// The two Sec23FBB entries use the three-field type. The SecB and SecC entries
					/// add a section code around a nested three-field block.
					/// </summary>
					public class IncClmdPTIJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
					}
					public class SchedulePTITypeOS23FBBJson
					{
						public long AmountOfInc { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					/// <summary>
					/// Combines a section code string with an optional nested amount block.
					/// </summary>
					public class SchedulePTIIncExmtTypeJson
					{
						public string SectionCode { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
					}
				}
			}
			/// <summary>
			/// A separate row type from SchedulePTIJson.SchedulePTIDtlsJson, even though only the
			/// capitalisation of the name differs. Its properties have no NullValueHandling
			/// attributes, so null blocks follow the serializer settings instead of being dropped.
			/// </summary>
			public class SchedulePTIDtlsJSon
			{
				public string InvstmntCvrdUs115UA115UB { get; set; }
				public string BusinessName { get; set; }
				public string BusinessPAN { get; set; }
				public IncFromHPJSon IncFromHP { get; set; }
				public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
				public IncOthSrcJSon IncOthSrc { get; set; }
				public OS_DividendJSon OS_Dividend { get; set; }
				public OS_OthersJSon OS_Others { get; set; }
				public IncClmdPTIJSon IncClmdPTI { get; set; }
			}
			/// <summary>
			/// Has the same four long fields as SchedulePTITypeJson, but as a distinct type, so the
			/// two cannot be assigned to each other.
			/// </summary>
			public class IncFromHPJSon
			{
				public long AmountOfInc { get; set; }
				public long CurrYrLossShareByInvstFund { get; set; }
				public long NetIncomeLoss { get; set; }
				public long TDSAmount { get; set; }
			}
		}
	}
}
