/*
 * Maps the JSON of several schedules under ITR5U_24MainJson.ITRJson.ITR5Json to and from nested C#
 * classes through Newtonsoft.Json. The classes hold data only, and their nesting follows the JSON
 * object tree. Many leaf classes share one shape: a Sch80LocOrDescCode string and a list of
 * Sch80DeductAmtDtlsJson amounts. Output is trimmed in two ways, and both act only when writing
 * JSON. [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a property whose value
 * is null, and each public bool ShouldSerializeX() method, which Json.NET finds by its name, drops
 * property X when it returns false. Under default serializer settings, a property with neither
 * hook is always written, so an unset reference appears as null and an unset long appears as 0.
 */
using System;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
	#region Root Object
	public partial class ITR5U_24MainJson
	{

		#region ITRJson
		public partial class ITRJson
		{

			#region ITR5Json
			public partial class ITR5Json
			{

				#region Schedule80_IBJson
				public partial class Schedule80_IBJson
				{

					#region DeductHousUs80_IB_10_UndJson
					public partial class DeductHousUs80_IB_10_UndJson
					{
						/// <summary>
						/// This list is omitted from the output when null. When present, each
						/// element carries one DeductAmountSec80 value. It is the only member
						/// declared in this partial class.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
												
					}
					#endregion

					#region DeductFruitVegUs80_IB_11A_UndJson
					/// <summary>
					/// This class and the three after it have exactly the same two properties. They
					/// are kept as separate types so that each JSON key binds to its own class.
					/// </summary>
					public class DeductFruitVegUs80_IB_11A_UndJson
					{
						/// <summary>
						/// This property has no NullValueHandling attribute and no ShouldSerialize
						/// method, so a null code is written as a JSON null. The null amount list
						/// below it, by contrast, is dropped.
						/// </summary>
						public string Sch80LocOrDescCode { get; set; }

						/// <summary>
						/// If this list is null it produces no key, but an empty list is still
						/// written as [].
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
												
					}
					#endregion

					#region DeductFoodGrainUs80_IB_11A_UndJson
					/// <summary>
					/// This class has the same shape as DeductFruitVegUs80_IB_11A_UndJson, and the
					/// same null rules apply to its two properties.
					/// </summary>
					public class DeductFoodGrainUs80_IB_11A_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
												
					}
					#endregion

					#region DeductRurHospUs80_IB_11B_UndJson
					/// <summary>
					/// This class also has the same shape: the code is written even when null, and
					/// the list is dropped when null.
					/// </summary>
					public class DeductRurHospUs80_IB_11B_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
												
					}
					#endregion

					#region DeductHospAnyAreaUs80IB_11C_UndJson
					/// <summary>
					/// This is the last of the location or description classes in this group, and
					/// it follows the same null rules as the three before it.
					/// </summary>
					public class DeductHospAnyAreaUs80IB_11C_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
												
					}
					#endregion
				}
				#endregion

				#region Schedule80_ICJson
				/// <summary>
				/// This class holds a section code, three location objects that are dropped when
				/// null, one north-east object without that guard, and a stored total. The class
				/// contains no logic that links these members to each other.
				/// </summary>
				public class Schedule80_ICJson
				{
					/// <summary>
					/// This property is written even when null or empty, because nothing checks it
					/// before output.
					/// </summary>
					public string Sch80SectionCode { get; set; }

					/// <summary>
					/// This property and the next two are each dropped from the output when unset,
					/// so a location that is not used produces no key at all.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

					/// <summary>
					/// This property has no NullValueHandling attribute. When left null it is
					/// written as "DeductInNorthEast": null rather than being omitted.
					/// </summary>
					public DeductInNorthEastJson DeductInNorthEast { get; set; }

					#region DeductInSikkim_UndJson
					/// <summary>
					/// This class has the same code-plus-amount-list shape as the classes in
					/// Schedule80_IBJson, but it is a distinct nested type.
					/// </summary>
					public class DeductInSikkim_UndJson
					{
						
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						
					}
					#endregion

					#region DeductInHimachalP_UndJson
					public class DeductInHimachalP_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					#endregion
					
					#region DeductInUttaranchal_UndJson
					public class DeductInUttaranchal_UndJson
					{
						public string Sch80LocOrDescCode { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
					}
					#endregion

					#region DeductInNorthEastJson
					/// <summary>
					/// This class holds seven region objects and a total. None of the region
					/// properties has NullValueHandling, so each unset region is written as a JSON
					/// null. Inside a region that is set, a null amount list is still dropped.
					/// </summary>
					public class DeductInNorthEastJson
					{
						/// <summary>
						/// Each of these seven region properties is independent, so filling one
						/// region leaves the others null in the output.
						/// </summary>
						public Assam_UndJson Assam_Und { get; set; }
						public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
						public Manipur_UndJson Manipur_Und { get; set; }
						public Mizoram_UndJson Mizoram_Und { get; set; }
						public Meghalaya_UndJson Meghalaya_Und { get; set; }
						public Nagaland_UndJson Nagaland_Und { get; set; }
						public Tripura_UndJson Tripura_Und { get; set; }

						#region Assam_UndJson
						/// <summary>
						/// Like every region class below, this one pairs a code with an amount
						/// list. The shape is identical to Sch80 deduction classes elsewhere, but
						/// the types cannot be assigned to one another.
						/// </summary>
						public class Assam_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region ArunachalPradesh_UndJson
						public class ArunachalPradesh_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region Manipur_UndJson
						public class Manipur_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region Mizoram_UndJson
						public class Mizoram_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region Meghalaya_UndJson
						public class Meghalaya_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region Nagaland_UndJson
						public class Nagaland_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						#region Tripura_UndJson
						public class Tripura_UndJson
						{
							public string Sch80LocOrDescCode { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
						}
						#endregion

						/// <summary>
						/// The caller sets this value. No member of DeductInNorthEastJson sums the
						/// region amount lists into it, so it stays at whatever the caller assigns,
						/// even when the regions change.
						/// </summary>
						public long TotDeductInNorthEast { get; set; }
					}
					#endregion
                  
                    /// <summary>
                    /// This value is stored as given. Schedule80_ICJson computes nothing, so it is
                    /// not updated when the location lists change.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }

				}
				#endregion

				#region Schedule80PJson
				/// <summary>
				/// Each deduction line here is a triple of a code, a value and an amount, and every
				/// member of the triple has its own ShouldSerialize method. A line with an empty
				/// code and zero numbers therefore writes no keys at all. Example: with
				/// Sec80P2aiCode = "", Sec80P2ai = 0 and Sec80P2aiAmt = 500, only "Sec80P2aiAmt":
				/// 500 is emitted.
				/// </summary>
				public class Schedule80PJson
				{

                    public string Sec80P2aiCode { get; set; }

                    /// <summary>
                    /// Json.NET calls this method before it writes Sec80P2aiCode.
                    /// string.IsNullOrEmpty treats null and "" alike, so both omit the key. A
                    /// string of spaces such as " " is neither null nor empty, so it is still
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2ai { get; set; }

                    /// <summary>
                    /// A zero value is omitted, and any nonzero value, negative numbers included,
                    /// is written. Deserialization ignores this method, so a missing key simply
                    /// leaves the default value of 0.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (Sec80P2ai != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This check is independent of the code and the value above. An amount can
                    /// therefore be written even when its code and value are both omitted.
                    /// </summary>
                    public long Sec80P2aiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (Sec80P2aiAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This group repeats the Sec80P2ai pattern with its own three guards. The same
                    /// holds for every lettered group that follows, down to Sec80P2f.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }

                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiCode))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Zero hides the key here too. Because there is no cross-check with
                    /// Sec80P2aiiCode, a nonzero value can appear without a code.
                    /// </summary>
                    public long Sec80P2aii { get; set; }

                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (Sec80P2aii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aiiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (Sec80P2aiiAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    public string Sec80P2aiiiCode { get; set; }

                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiiCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2aiii { get; set; }

                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (Sec80P2aiii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aiiiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (Sec80P2aiiiAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The aiv group follows the same rules: a null or empty code is omitted, and
                    /// each zero number is omitted independently.
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }

                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aivCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2aiv { get; set; }

                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (Sec80P2aiv != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aivAmt { get; set; }

                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (Sec80P2aivAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    public string Sec80P2avCode { get; set; }

                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2avCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2av { get; set; }

                    public bool ShouldSerializeSec80P2av()
                    {
                        if (Sec80P2av != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2avAmt { get; set; }

                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (Sec80P2avAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// In the avi group the rules are unchanged, so setting only the amount
                    /// produces a single key for this line.
                    /// </summary>
                    public string Sec80P2aviCode { get; set; }

                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2avi { get; set; }

                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (Sec80P2avi != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aviAmt { get; set; }

                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (Sec80P2aviAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    public string Sec80P2aviiCode { get; set; }

                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviiCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2avii { get; set; }

                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (Sec80P2avii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aviiAmt { get; set; }
                    /// <summary>
                    /// This method has the same nonzero test as the others, and it is the last
                    /// guard of the a-series triples.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (Sec80P2aviiAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The b group follows the same rules. Its three guards do not consult one
                    /// another, so a code can be written while a zero value beside it is left out.
                    /// </summary>
                    public string Sec80P2bCode { get; set; }

                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2bCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2b { get; set; }

                    public bool ShouldSerializeSec80P2b()
                    {
                        if (Sec80P2b != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2bAmt { get; set; }

                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (Sec80P2bAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The ci and cii groups repeat the pattern. Both their code guards treat null
                    /// and "" as absent.
                    /// </summary>
                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (Sec80P2ci != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (Sec80P2ciAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciiCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (Sec80P2cii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (Sec80P2ciiAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The d group follows the same triple rules, with each member checked
                    /// separately.
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2dCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if (Sec80P2d != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (Sec80P2dAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The e group also follows the triple rules, so a zero value or amount
                    /// produces no key.
                    /// </summary>
                    public string Sec80P2eCode { get; set; }

                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2eCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2e { get; set; }

                    public bool ShouldSerializeSec80P2e()
                    {
                        if (Sec80P2e != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2eAmt { get; set; }

                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (Sec80P2eAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The f group is the last triple. Its code key is omitted unless the string
                    /// has at least one character.
                    /// </summary>
                    public string Sec80P2fCode { get; set; }

                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2fCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2f { get; set; }

                    public bool ShouldSerializeSec80P2f()
                    {
                        if (Sec80P2f != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2fAmt { get; set; }

                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if (Sec80P2fAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This property has no ShouldSerialize method, so unlike the line properties
                    /// it is always written, including as 0 when every line above is omitted.
                    /// Nothing in this class adds the line values into it.
                    /// </summary>
                    public long Sec80PTotal { get; set; }

                    /// <summary>
                    /// Like Sec80PTotal, this property is always written and is not derived from
                    /// the amounts above.
                    /// </summary>
                    public long Sec80PTotalAmt { get; set; }
				}

				#endregion

				#region Sch80DeductAmtDtlsJson
				/// <summary>
				/// This class wraps a single amount so that each deduction class can hold a list of
				/// them. Because it is declared at ITR5Json level, the classes nested inside
				/// Schedule80_IBJson and Schedule80_ICJson can name it directly.
				/// </summary>
				public class Sch80DeductAmtDtlsJson
				{
				    /// <summary>
				    /// This amount has no guard, so an element with an amount of 0 is still written
				    /// as 0.
				    /// </summary>
				    public long DeductAmountSec80 { get; set; }
				}
				#endregion

				#region ScheduleVIAJson
				/// <summary>
				/// This class pairs two objects, UsrDeductUndChapVIA and DeductUndChapVIA, and
				/// neither property has a null guard, so either one is written as null when unset.
				/// </summary>
				public class ScheduleVIAJson
				{
					public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

					public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

					#region UsrDeductUndChapVIAJson
					/// <summary>
					/// This class has the same members as DeductUndChapVIAJson below, but it is a
					/// separate type. Values set on one instance do not change the other.
					/// </summary>
					public class UsrDeductUndChapVIAJson
					{
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// This property sits between the 80G group and the 80I group. Json.NET
                        /// normally writes keys in the order the properties are declared, so moving
                        /// a property changes where its key appears in the output.
                        /// </summary>
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }

                        /// <summary>
                        /// These two totals are stored values only. No member sums the section
                        /// fields into them.
                        /// </summary>
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
					#endregion

					#region DeductUndChapVIAJson
					/// <summary>
					/// This class has the same members as UsrDeductUndChapVIAJson, and every field
					/// is a long with no guard, so each one appears in the output, as 0 when unset.
					/// </summary>
					public class DeductUndChapVIAJson
					{
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }

                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
					#endregion
				}
				#endregion

				#region ScheduleAMTJson
				/// <summary>
				/// This class has a nested adjustment row type followed by the schedule totals, and
				/// none of its members has an output guard.
				/// </summary>
				public class ScheduleAMTJson
				{

					#region AdjustmentSec115JCJson
					public class AdjustmentSec115JCJson
					{
						public long DeductClaimSec6A { get; set; }

						public long DeductClaimSec10AA { get; set; }

						public long DeductClaimSec35AD { get; set; }

						/// <summary>
						/// This total is stored as given. It is not computed from the three claim
						/// fields above.
						/// </summary>
						public long Total { get; set; }
					}
					#endregion
					public long TotalIncItem13 { get; set; }
					/// <summary>
					/// This list has no NullValueHandling attribute, so an unset list is written as
					/// null instead of an empty array.
					/// </summary>
					public System.Collections.Generic.List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
					public long AdjustedUnderSec115JC { get; set; }
					public long AdjustedUnderSec115JCIFSC { get; set; }
					public long AdjustedUnderSec115JCOther { get; set; }
					/// <summary>
					/// This tax figure is a plain long, set by the caller. Nothing here derives it
					/// from the adjusted amounts above.
					/// </summary>
					public long TaxPayableUnderSec115JC { get; set; }
				}
				#endregion

				#region ScheduleAMTCJson
				/// <summary>
				/// This class holds per-year credit rows in ScheduleAMTCDtls plus current-year and
				/// overall totals. Only CurrAssYr and the list have output guards.
				/// </summary>
				public class ScheduleAMTCJson
				{

					#region ScheduleAMTCDtlsJson
					public class ScheduleAMTCDtlsJson
					{
						/// <summary>
						/// The year is kept as a string, so it is written as quoted text, and no
						/// format is checked here.
						/// </summary>
						public string AssYr { get; set; }
						public long AmtCreditFwd { get; set; }
						public long AmtCreditSetOfEy { get; set; }
						public long AmtCreditBalBroughtFwd { get; set; }
						public long AmtCreditUtilized { get; set; }
						public long BalAmtCreditCarryFwd { get; set; }
					}
					#endregion
					public long TaxSection115JC { get; set; }
					public long TaxOthProvisions { get; set; }
					public long AmtTaxCreditAvailable { get; set; }
					/// <summary>
					/// This list is dropped when null, so a return with no per-year rows has no
					/// ScheduleAMTCDtls key.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
					public string CurrAssYr { get; set; }

                    /// <summary>
                    /// This method omits CurrAssYr when it is null or empty. The numeric
                    /// current-year fields that follow are still written, as 0 if unset.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// This property and all the totals through AmtLiabilityAvailable are unguarded
                    /// longs, and none is computed from the rows in ScheduleAMTCDtls.
                    /// </summary>
                    public long CurrYrAmtCreditFwd { get; set; }
					public long CurrYrCreditBalBF { get; set; }
					public long CurrYrCreditCarryFwd { get; set; }
					public long TotAMTGross { get; set; }
					public long TotSetOffEys { get; set; }
					public long TotBalBF { get; set; }
					public long TotAmtCreditUtilisedCY { get; set; }
					public long TotBalAMTCreditCF { get; set; }
					public long TaxSection115JD { get; set; }
					public long AmtLiabilityAvailable { get; set; }
				}
				#endregion

				#region ScheduleSIJson
				/// <summary>
				/// This class holds a list of special-rate rows and two totals that are not derived
				/// from the rows.
				/// </summary>
				public class ScheduleSIJson
				{

					#region SplCodeRateTaxJson
					public class SplCodeRateTaxJson
					{
						public string SecCode { get; set; }
						/// <summary>
						/// This rate is a long, so fractional percentages cannot be stored.
						/// </summary>
						public long SplRatePercent { get; set; }
						public long SplRateInc { get; set; }
						public long SplRateIncTax { get; set; }
						public long SplTaxIncome { get; set; }

                        /// <summary>
                        /// This check has the same effect as the nonzero checks elsewhere, written
                        /// the other way round: 0 hides the key and anything else writes it. The
                        /// other fields in this row are always written.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0)
                                return false;
                            else
                                return true;
                        }
					}
					#endregion
					/// <summary>
					/// This list has no null guard, so it is written as null when unset.
					/// </summary>
					public System.Collections.Generic.List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
					public long TotSplRateInc { get; set; }
					public long TotSplRateIncTax { get; set; }
				}
				#endregion

				#region ScheduleIFJson
				public class ScheduleIFJson
				{
					/// <summary>
					/// This count is stored separately, and nothing ties it to the length of
					/// PartnerFirmDetails. That list is dropped when null.
					/// </summary>
					public long PartnerInNumberOfFirms { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public System.Collections.Generic.List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
					public long TotalProfitShareAmt { get; set; }
					public long TotalFirmCapBalOn31Mar { get; set; }
				}
				#endregion

				#region PartnerFirmDetailsJson
				/// <summary>
				/// In this class, FirmName and FirmPAN have no guard and are written even when
				/// null. The two flag strings are omitted when null or empty.
				/// </summary>
				public class PartnerFirmDetailsJson
				{
					public string FirmName { get; set; }
					public string FirmPAN { get; set; }
					public string IsLiableToAudit { get; set; }

                    /// <summary>
                    /// This method omits the flag when it is null or "", and any other string,
                    /// whatever its content, is written.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit))
                            return false;
                        else
                            return true;
                    }
                    
                    public string Sec92EFirmFlag { get; set; }

                    /// <summary>
                    /// This method applies the same null-or-empty rule to Sec92EFirmFlag,
                    /// independently of IsLiableToAudit.
                    /// </summary>
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// This property is a long, so profit shares with fractional percentages cannot
                    /// be stored. The three numbers in this class are always written.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
					public long ProfitShareAmt { get; set; }
					public long FirmCapBalOn31Mar { get; set; }
				}
				#endregion

				#region ScheduleEIJson
				public partial class ScheduleEIJson
				{

					#region ExcNetAgriIncJson
					/// <summary>
					/// This class only wraps the list of land detail rows, which is written as null
					/// when unset.
					/// </summary>
					public class ExcNetAgriIncJson
					{

						#region ExcNetAgriIncDtlsJson
						public class ExcNetAgriIncDtlsJson
						{
							public string NameOfDistrict { get; set; }
							/// <summary>
							/// The PIN code is stored as a number, so leading zeros are not kept in
							/// the JSON value.
							/// </summary>
							public long PinCode { get; set; }
							/// <summary>
							/// This property is a long, so only whole-number measurements can be
							/// held.
							/// </summary>
							public long MeasurementOfLand { get; set; }
							public string AgriLandOwnedFlag { get; set; }
							public string AgriLandIrrigatedFlag { get; set; }
						}
						#endregion
						/// <summary>
						/// This list has no NullValueHandling attribute, so an ExcNetAgriInc object
						/// whose list is unset writes "ExcNetAgriIncDtls": null.
						/// </summary>
						public System.Collections.Generic.List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
					}
					#endregion
					/// <summary>
					/// The plain longs in this class are written as 0 when unset, except for the
					/// two with ShouldSerialize methods below.
					/// </summary>
					public long InterestInc { get; set; }
					public long GrossAgriRecpt { get; set; }
					public long ExpIncAgri { get; set; }
					public long UnabAgriLossPrev8 { get; set; }
					public long NetAgriIncRelateToRule7 { get; set; }
					public long NetAgriIncOrOthrIncRule7 { get; set; }
					/// <summary>
					/// ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA are the object-valued
					/// members of this class, and each is dropped when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public OthersIncJson OthersInc { get; set; }
					/// <summary>
					/// This is a plain long that sits next to OthersInc. It is always written, even
					/// when OthersInc is omitted.
					/// </summary>
					public long Others { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

					public long IncChrgblAsPerDTAA { get; set; }

                    /// <summary>
                    /// This method writes IncChrgblAsPerDTAA only when it is nonzero, and a
                    /// negative value counts as nonzero.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0)
                            return true;
                        else
                            return false;
                    }

                    public long PassThrIncNotChrgblTax { get; set; }

                    /// <summary>
                    /// This method uses the same nonzero rule as the guard above, applied to
                    /// PassThrIncNotChrgblTax.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This property has no guard, so it is always written. It is a plain stored
                    /// value.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
				}
                #endregion
            }
            #endregion

        }
        #endregion

    }
    #endregion

}
