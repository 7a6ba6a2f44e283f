/*
 * Nested classes inside the partial ITR3_22MainJson.ITRJSon define the shape of a JSON document
 * that Newtonsoft.Json reads into these objects or writes out from them. They hold only
 * auto-properties and a few predicate methods, so instances share no state and need no call order.
 * The serializer walks the tree from each schedule object down through its child objects and
 * lists. Optional values are dropped from the output in two ways: NullValueHandling.Ignore skips a
 * property whose value is null, and a public ShouldSerializeX method, which Json.NET finds by
 * naming convention and calls before writing X, skips X when it returns false.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using System.Collections.Generic;
    using System.Xml.Serialization;
    
    
    /// <summary>
    /// Root class
    /// </summary>
    public partial class ITR3_22MainJson
    {
        
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                
                public partial class DeductInNorthEastJson
                {
                    public partial class Manipur_UndJson
                    {
                        /// <summary>
                        /// The attribute makes the serializer skip this list when it is null, so an
                        /// unset list produces no key instead of a JSON null. An empty but non-null
                        /// list is still written, as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    /// <summary>
                    /// Mizoram, Meghalaya, Nagaland and Tripura each get their own class with the
                    /// same two members. Because they are separate types, a change to one has to be
                    /// repeated in the others to keep their JSON the same.
                    /// </summary>
                    public class Mizoram_UndJson
                    {
                        /// <summary>
                        /// This property has no attribute and no ShouldSerialize method. Under
                        /// default serializer settings, a null code is therefore written as an
                        /// explicit JSON null rather than left out.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        
                        /// <summary>
                        /// The same null-skipping rule applies as on the Manipur list above: null
                        /// gives no key, and an empty list gives [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    public class Nagaland_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }
            
            /// <summary>
            /// This class groups two blocks with matching Section amount fields. Only the first
            /// block also carries user-type string codes with ShouldSerialize methods and a zero
            /// filter on Section80JJAA, so the same value can serialize differently in the two
            /// blocks.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// This property has no attribute. A block that was never assigned is written as
                /// null under default settings, not omitted.
                /// </summary>
                public ScheduleVIAJSon.UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                
                /// <summary>
                /// This second block uses a separate class, so filling UsrDeductUndChapVIA does not
                /// fill this one; each must be set on its own.
                /// </summary>
                public ScheduleVIAJSon.DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                
                public class UsrDeductUndChapVIAJson
                {
                
                    /// <summary>
                    /// Amounts in this class are long values. Apart from Section80JJAA, none has a
                    /// ShouldSerialize method, so an unset amount is written as 0 rather than
                    /// omitted.
                    /// </summary>
                    public long Section80C { get; set; }
                
                    public long Section80CCC { get; set; }
                
                    public long Section80CCDEmployeeOrSE { get; set; }
                
                    public long Section80CCD1B { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80CCDEmployer { get; set; }
                
                    /// <summary>
                    /// The number is written regardless of any type code, because amounts and codes
                    /// in this class are serialized independently of each other.
                    /// </summary>
                    public long Section80D { get; set; }
                
                    /// <summary>
                    /// Two filters work together here. The attribute drops a null value, and
                    /// ShouldSerializeSection80DDUsrType below drops the empty string, so only a
                    /// non-empty code reaches the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                
                    /// <summary>
                    /// Returns true for every value except the empty string, and that includes
                    /// null, since null != "" is true. The attribute above has already removed
                    /// nulls, though, so null gives no key, "" gives no key, and "X" is written.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (this.Section80DDUsrType != "")
                            return true;
                        else
                            return false;
                    }
                
                    /// <summary>
                    /// This amount is written even when Section80DDUsrType is omitted, so a
                    /// consumer may see an amount with no accompanying code.
                    /// </summary>
                    public long Section80DD { get; set; }
                
                    /// <summary>
                    /// OPTIONAL - Required if Section80DDUsrType="O"
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                
                    /// <summary>
                    /// Uses the same test as ShouldSerializeSection80DDUsrType: this method drops
                    /// the empty string, while the NullValueHandling attribute drops null.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (this.Section80DDBUsrType != "")
                            return true;
                        else
                            return false;
                    }
                
                    /// <summary>
                    /// This amount has no filter, so it is written as 0 even when
                    /// Section80DDBUsrType is omitted.
                    /// </summary>
                    public long Section80DDB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80E { get; set; }
                
                    public long Section80EE { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80EEA { get; set; }
                
                    /// <summary>
                    /// This is a plain long with no attribute or predicate, so it always appears in
                    /// the output.
                    /// </summary>
                    public long Section80EEB { get; set; }
                
                    /// <summary>
                    /// This is a plain long, so an unset value is written as 0.
                    /// </summary>
                    public long Section80G { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GG { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GGA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GGC { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                
                    /// <summary>
                    /// Section80IA and the amounts that follow, up to Section80JJA, serialize
                    /// unconditionally.
                    /// </summary>
                    public long Section80IA { get; set; }
                
                    public long Section80IAB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IBA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IC { get; set; }
                
                    /// <summary>
                    /// Section80JJA has no predicate, unlike Section80JJAA just below, so a 0 here
                    /// is still written.
                    /// </summary>
                    public long Section80JJA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80JJAA { get; set; }
                
                    /// <summary>
                    /// Only Section80JJAA in this class is dropped when it equals 0. A zero and a
                    /// value that was never set therefore both produce no key. Any non-zero value,
                    /// negative ones included, is written; for example, 0 gives no key and 500
                    /// gives "Section80JJAA": 500.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        if (this.Section80JJAA != 0)
                            return true;
                        else
                            return false;
                    }
                
                    /// <summary>
                    /// This is a plain long with no predicate, so it always appears in the output.
                    /// </summary>
                    public long Section80QQB { get; set; }
                
                    public long Section80RRB { get; set; }
                
                    /// <summary>
                    /// This total is a stored value only. Nothing in this class adds up the Section
                    /// fields, so the caller must set it to match them.
                    /// </summary>
                    public long TotPartCchapterVIA { get; set; }
                
                    /// <summary>
                    /// This amount always appears in the output, as 0 when unset.
                    /// </summary>
                    public long Section80TTA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80TTB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                
                    /// <summary>
                    /// As with the other user-type codes, this method drops "" and the
                    /// NullValueHandling attribute drops null, so only a non-empty code is written.
                    /// </summary>
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (this.Section80UUsrType != "")
                            return true;
                        else
                            return false;
                    }
                
                    /// <summary>
                    /// This amount serializes even when Section80UUsrType is omitted.
                    /// </summary>
                    public long Section80U { get; set; }
                
                    /// <summary>
                    /// This subtotal is set directly, not derived, and is written as 0 if never
                    /// assigned.
                    /// </summary>
                    public long TotPartCAandDchapterVIA { get; set; }
                
                    /// <summary>
                    /// The grand total is not computed from TotPartBchapterVIA, TotPartCchapterVIA
                    /// or TotPartCAandDchapterVIA in this class. A caller that changes those
                    /// subtotals must update this value too.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                
                /// <summary>
                /// This class mirrors the amount fields of UsrDeductUndChapVIAJson but has no
                /// string codes and no ShouldSerialize methods. Every amount here, Section80JJAA
                /// included, is therefore written even when it is 0.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                
                    /// <summary>
                    /// All properties in this class are long and unfiltered, so this block always
                    /// has the same set of keys.
                    /// </summary>
                    public long Section80C { get; set; }
                
                    public long Section80CCC { get; set; }
                
                    public long Section80CCDEmployeeOrSE { get; set; }
                
                    public long Section80CCD1B { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80CCDEmployer { get; set; }
                
                    public long Section80D { get; set; }
                
                    /// <summary>
                    /// This class has no Section80DDUsrType counterpart, so no type code travels
                    /// with this amount.
                    /// </summary>
                    public long Section80DD { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80DDB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80E { get; set; }
                
                    public long Section80EE { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80EEA { get; set; }
                
                    public long Section80EEB { get; set; }
                
                    public long Section80G { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GG { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GGA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80GGC { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                
                    public long Section80IA { get; set; }
                
                    public long Section80IAB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IBA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80IC { get; set; }
                
                    /// <summary>
                    /// Unlike in UsrDeductUndChapVIAJson, Section80JJA and Section80JJAA here are
                    /// both written when 0.
                    /// </summary>
                    public long Section80JJA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80JJAA { get; set; }
                
                    public long Section80QQB { get; set; }
                
                    public long Section80RRB { get; set; }
                
                    /// <summary>
                    /// This subtotal is stored, not computed, in this class as well.
                    /// </summary>
                    public long TotPartCchapterVIA { get; set; }
                
                    public long Section80TTA { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80TTB { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long Section80U { get; set; }
                
                    /// <summary>
                    /// This subtotal is stored as given and is written as 0 when unset.
                    /// </summary>
                    public long TotPartCAandDchapterVIA { get; set; }
                
                    /// <summary>
                    /// This total is stored as given. Keeping it equal to the sum of its parts is
                    /// left to whoever fills the object.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
            }
            
            /// <summary>
            /// This class holds stored amounts plus one nested adjustment block. None of the values
            /// is computed here, so any relation between them is kept by the code that sets them.
            /// </summary>
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// This is a plain long, so it is written as 0 when unset.
                /// </summary>
                public long TotalIncItem11 { get; set; }
                
                /// <summary>
                /// This property has no NullValueHandling attribute. An unassigned adjustment block
                /// is written as JSON null under default settings.
                /// </summary>
                public ITRJSon.ScheduleAMTJSon.AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                
                /// <summary>
                /// AdjustedUnderSec115JC and the IFSC and Other split below are three independent
                /// fields, and nothing here checks that the parts add up to the whole.
                /// </summary>
                public long AdjustedUnderSec115JC { get; set; }
                
                public long AdjustedUnderSec115JCIFSC { get; set; }
                
                public long AdjustedUnderSec115JCOther { get; set; }
                
                /// <summary>
                /// This amount is stored directly and is not derived from the adjusted figures
                /// above.
                /// </summary>
                public long TaxPayableUnderSec115JC { get; set; }
                
                /// <summary>
                /// This class has three deduction amounts and a Total, all of them unfiltered
                /// longs.
                /// </summary>
                public class AdjustmentSec115JCJson
                {
                    /// <summary>
                    /// This amount is written as 0 when unset.
                    /// </summary>
                    public long DeductClaimSec6A { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long DeductClaimSec10AA { get; set; }
                    
                    /// <summary>
                    /// This amount is written as 0 when unset.
                    /// </summary>
                    public long DeductClaimSec35AD { get; set; }
                    
                    /// <summary>
                    /// Total is not computed from the three deduction fields. For example, 100, 0
                    /// and 50 only give Total 150 if the caller sets it that way.
                    /// </summary>
                    public long Total { get; set; }
                }
            }
            
            /// <summary>
            /// This class combines summary amounts with an optional per-year detail list. Only
            /// CurrAssYr and the list have filters, so every other amount appears in the output, as
            /// 0 if unset.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long TaxSection115JC { get; set; }
                
                public long TaxOthProvisions { get; set; }
                
                /// <summary>
                /// This amount is stored as given, not derived from the two tax figures above.
                /// </summary>
                public long AmtTaxCreditAvailable { get; set; }
                
                /// <summary>
                /// A null detail list is omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRJSon.ScheduleAMTCJSon.ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                
                /// <summary>
                /// OPTIONAL
                /// </summary>
                public string CurrAssYr { get; set; }
                
                /// <summary>
                /// This check uses string.IsNullOrEmpty, so it drops null and "" alike without
                /// needing a NullValueHandling attribute, unlike the != "" checks in
                /// UsrDeductUndChapVIAJson.
                /// </summary>
                public bool ShouldSerializeCurrAssYr() {
                
                    if (string.IsNullOrEmpty(CurrAssYr) )
                
                        return false;
                
                    else
                
                        return true; 
                
                }
                /// <summary>
                /// This value serializes regardless of whether CurrAssYr was written.
                /// </summary>
                public long CurrYrAmtCreditFwd { get; set; }
                
                /// <summary>
                /// OPTIONAL
                /// </summary>
                public long CurrYrCreditCarryFwd { get; set; }
                
                /// <summary>
                /// Optional
                /// </summary>
                public long TotAMTGross { get; set; }
                
                /// <summary>
                /// Optional
                /// </summary>
                public long TotSetOffEys { get; set; }
                
                /// <summary>
                /// TotBalBF and the two totals after it are set directly. They are not summed here
                /// from the ScheduleAMTCDtls entries.
                /// </summary>
                public long TotBalBF { get; set; }
                
                public long TotAmtCreditUtilisedCY { get; set; }
                
                public long TotBalAMTCreditCF { get; set; }
                
                /// <summary>
                /// This is a plain long, so it always appears in the output.
                /// </summary>
                public long TaxSection115JD { get; set; }
                
                /// <summary>
                /// OPTIONAL
                /// </summary>
                public long AmtLiabilityAvailable { get; set; }
                
                /// <summary>
                /// These properties have no filters. A null AssYr is written as JSON null under
                /// default settings, and each unset amount is written as 0.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public string AssYr { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long AmtCreditFwd { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long AmtCreditSetOfEy { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long AmtCreditBalBroughtFwd { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long AmtCreditUtilized { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long BalAmtCreditCarryFwd { get; set; }
                }
            }
            
            /// <summary>
            /// This is the only list in the file that has no NullValueHandling attribute. An
            /// unassigned SplCodeRateTax is written as null, not left out.
            /// </summary>
            public class ScheduleSIJson
            {
                /// <summary>
                /// An empty list is written as [].
                /// </summary>
                public System.Collections.Generic.List<ITRJSon.ScheduleSIJson.SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                
                /// <summary>
                /// This total is stored, not summed from the SplRateInc values in the list.
                /// </summary>
                public long TotSplRateInc { get; set; }

                /// <summary>
                /// This total is likewise set directly, and nothing here checks it against the
                /// list.
                /// </summary>
                public long TotSplRateIncTax { get; set; }
                
                /// <summary>
                /// Each entry carries a section code, a rate and amounts. Only SplTaxIncome has a
                /// filter.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                
                    /// <summary>
                    /// This property has no null filter, so a null code is written as JSON null.
                    /// </summary>
                    public string SecCode { get; set; }
                
                    /// <summary>
                    /// The rate is a long, so it is serialized as a whole JSON number.
                    /// </summary>
                    public long SplRatePercent { get; set; }
                
                    /// <summary>
                    /// This is a plain long, so it always appears in the output.
                    /// </summary>
                    public long SplRateInc { get; set; }
                
                    /// <summary>
                    /// This value is not computed from SplRateInc and SplRatePercent; it is stored
                    /// as given.
                    /// </summary>
                    public long SplRateIncTax { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public long SplTaxIncome { get; set; }
                
                    /// <summary>
                    /// Drops SplTaxIncome when it equals 0 and writes any other value, so 0 gives
                    /// no key and 1200 is written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (this.SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }
            
            /// <summary>
            /// This class has one optional list. A null list is omitted and an empty one is written
            /// as [].
            /// </summary>
            public class ScheduleSPIJSon
            {
                /// <summary>
                /// The NullValueHandling attribute covers the list reference only, not the fields
                /// of the entries inside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRJSon.ScheduleSPIJSon.SpecifiedPersonJson> SpecifiedPerson { get; set; }
                
                /// <summary>
                /// In each entry, the two identifier strings are dropped when null or empty, while
                /// the name, relationship and head strings have no filter.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    /// <summary>
                    /// This property has no filter, so a null name is written as JSON null under
                    /// default settings.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }
                    
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public string PANofSpecPerson { get; set; }
                    
                    /// <summary>
                    /// Returns false for null or "", so the identifier key is left out entirely
                    /// rather than sent empty.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson() {
                    
                        if (string.IsNullOrEmpty(PANofSpecPerson) )
                    
                            return false;
                    
                        else
                    
                            return true; 
                    
                    }
                    /// <summary>
                    /// This property is paired with ShouldSerializeAaadhaarOfSpecPerson just below;
                    /// the property name is used exactly as written.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    
                    /// <summary>
                    /// The method name must match the property name character for character for
                    /// Json.NET to find it. Renaming one without the other would make the property
                    /// always serialize.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson() {
                    
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson) )
                    
                            return false;
                    
                        else
                    
                            return true; 
                    
                    }
                    /// <summary>
                    /// This property has no filter, so a null value is written as null.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    
                    /// <summary>
                    /// This is a plain long, written as 0 when unset.
                    /// </summary>
                    public long AmtIncluded { get; set; }
                    
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string HeadIncIncluded { get; set; }
                }
            }
            
            /// <summary>
            /// This class holds a list of firm entries and two totals that are stored as given, not
            /// summed from the list.
            /// </summary>
            public class ScheduleIFJSon
            {
                /// <summary>
                /// The entry type is declared at the ITRJSon level rather than nested here. A null
                /// list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRJSon.PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                
                /// <summary>
                /// This total is not derived from the ProfitShareAmt values in PartnerFirmDetails.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                
                /// <summary>
                /// This total is likewise set directly rather than computed.
                /// </summary>
                public long TotalFirmCapBalOn31Mar { get; set; }
            }
            
            /// <summary>
            /// This class sits directly under ITRJSon, so it is referenced from ScheduleIFJSon as
            /// ITRJSon.PartnerFirmDetailsJson.
            /// </summary>
            public class PartnerFirmDetailsJson
            {
                /// <summary>
                /// This property has no filter, so a null firm name is written as null.
                /// </summary>
                public string FirmName { get; set; }
                
                /// <summary>
                /// OPTIONAL
                /// </summary>
                public string FirmPAN { get; set; }
                
                /// <summary>
                /// This property is paired with ShouldSerializeIsLiableToAudit, which hides null or
                /// empty values. FirmPAN, by contrast, has no predicate and is written even when
                /// null.
                /// </summary>
                public string IsLiableToAudit { get; set; }

                /// <summary>
                /// Json.NET calls this method before writing IsLiableToAudit and omits the key when
                /// it returns false.
                /// </summary>
                public bool ShouldSerializeIsLiableToAudit()
                {

                    if (string.IsNullOrEmpty(IsLiableToAudit))

                        return false;

                    else

                        return true;
                }


                /// <summary>
                /// OPTIONAL
                /// </summary>
                public string Sec92EFirmFlag { get; set; }

                /// <summary>
                /// This method follows the same IsNullOrEmpty rule, so an unset flag produces no
                /// key.
                /// </summary>
                public bool ShouldSerializeSec92EFirmFlag()
                {

                    if (string.IsNullOrEmpty(Sec92EFirmFlag))

                        return false;

                    else

                        return true;
                }

                /// <summary>
                /// The percentage is stored as a long and is not used to compute ProfitShareAmt
                /// here.
                /// </summary>
                public long ProfitSharePercent { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long ProfitShareAmt { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long FirmCapBalOn31Mar { get; set; }
            }
            
            /// <summary>
            /// This class mixes plain amounts with three optional child objects that are dropped
            /// when null. None of the totals is computed in this class.
            /// </summary>
            public class ScheduleEIJSon
            {
                /// <summary>
                /// This is a plain long with no filter, so it always appears in the output.
                /// </summary>
                public long InterestInc { get; set; }
                
                /// <summary>
                /// Optional, gross agriculture receipts
                /// </summary>
                public long GrossAgriRecpt { get; set; }
                
                /// <summary>
                /// Optional, Expenditure incurred on activities relating to agriculture
                /// </summary>
                public long ExpIncAgri { get; set; }
                
                /// <summary>
                /// Optional, unabsorbed agricultural loss of preceding assessement year 8
                /// </summary>
                public long UnabAgriLossPrev8 { get; set; }
                
                /// <summary>
                /// This is the only int in these classes. It serializes as a JSON number like the
                /// long amounts do.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                
                /// <summary>
                /// This value is stored, not derived from GrossAgriRecpt, ExpIncAgri or
                /// UnabAgriLossPrev8.
                /// </summary>
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                
                /// <summary>
                /// A null child object is omitted, so no ExcNetAgriInc key appears unless it is
                /// assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.ScheduleEIJSon.ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                
                /// <summary>
                /// OPTIONAL
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.OthersIncDtlsExemptJson OthersInc { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset, independently of OthersInc.
                /// </summary>
                public long Others { get; set; }
                
                /// <summary>
                /// This child object is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.ScheduleEIJSon.IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long PassThrIncNotChrgblTax { get; set; }
                
                /// <summary>
                /// This total is set directly and not summed from the other fields of this class.
                /// </summary>
                public long TotalExemptInc { get; set; }
                
                /// <summary>
                /// This wrapper holds one detail list, which has no NullValueHandling attribute, so
                /// a wrapper with a null list writes ExcNetAgriIncDtls as null.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// An empty list is written as [].
                    /// </summary>
                    public System.Collections.Generic.List<ITRJSon.ScheduleEIJSon.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    
                    /// <summary>
                    /// None of the fields in this class is filtered, so null strings appear as JSON
                    /// null.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        /// <summary>
                        /// This property has no filter, so null is written as JSON null.
                        /// </summary>
                        public string NameOfDistrict { get; set; }
                        
                        /// <summary>
                        /// PinCode is a long, so it is written as a JSON number rather than a
                        /// quoted string.
                        /// </summary>
                        public long PinCode { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long MeasurementOfLand { get; set; }
                        
                        /// <summary>
                        /// This flag has no ShouldSerialize method, so a null value is written as
                        /// null.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        
                        /// <summary>
                        /// This flag likewise has no filter, so null is written as null.
                        /// </summary>
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                
                /// <summary>
                /// This wrapper holds one detail list that has no null filter of its own.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// An unassigned list serializes as null inside a non-null wrapper.
                    /// </summary>
                    public System.Collections.Generic.List<ITRJSon.ScheduleEIJSon.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    
                    /// <summary>
                    /// In each entry, NatureOfIncome and TRCFlag are dropped when null or empty,
                    /// and ArticleOfDTAA is dropped when 0. The other fields are always written.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long AmountOfIncome { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        public string NatureOfIncome { get; set; }

                        /// <summary>
                        /// Returns false for null or "", so an entry without a nature has no
                        /// NatureOfIncome key at all.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// This property has no filter, so null is written as JSON null.
                        /// </summary>
                        public string CountryName { get; set; }
                        
                        /// <summary>
                        /// This property has no filter, so null is written as JSON null.
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        public long ArticleOfDTAA { get; set; }

                        /// <summary>
                        /// Omits ArticleOfDTAA when it equals 0, so an unset article number and an
                        /// explicit 0 both give no key.
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (this.ArticleOfDTAA != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// This property has no filter, so null is written as JSON null.
                        /// </summary>
                        public string HeadOfIncome { get; set; }

                        /// <summary>
                        /// The flag is paired with ShouldSerializeTRCFlag below.
                        /// </summary>
                        public string TRCFlag { get; set; }

                        /// <summary>
                        /// Uses the same IsNullOrEmpty rule as NatureOfIncome: null or "" gives no
                        /// key.
                        /// </summary>
                        public bool ShouldSerializeTRCFlag()
                        {
                            if (string.IsNullOrEmpty(TRCFlag))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
            
            /// <summary>
            /// This class has one optional list of per-business entries, and each entry has
            /// optional child blocks that are dropped when null.
            /// </summary>
            public class SchedulePTIJson
            {
                /// <summary>
                /// OPTIONAL
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                
                /// <summary>
                /// Six optional income blocks use three small shared types. Any block left null is
                /// omitted, so only the blocks that are assigned appear in the JSON.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string BusinessName { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    public string BusinessPAN { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson IncFromHP { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson IncClmdPTI { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                
                    /// <summary>
                    /// OPTIONAL
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// This type is reused by IncFromHP and by all six capital-gains slots in
                    /// CapitalGainsPTIJson, so a field added here appears in all seven places.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long CurrYrLossShareByInvstFund { get; set; }
                        
                        /// <summary>
                        /// NetIncomeLoss is stored as given, not computed from AmountOfInc and
                        /// CurrYrLossShareByInvstFund.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// This class has six optional slots of the same type, each omitted when null,
                    /// so a caller can fill any subset of them.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson ShortTermCG { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson STCG_Sec111A { get; set; }
                        
                        /// <summary>
                        /// This slot is omitted when null, just like the other five in this class.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson STCG_Others { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson LongTermCG { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        
                        /// <summary>
                        /// This slot is likewise omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson LTCG_Others { get; set; }
                    }

                    /// <summary>
                    /// Four optional blocks: two of the OS23FBB type and two of the exemption type.
                    /// Each is omitted when null.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// This block is dropped when null and shares its type with Sec23FBB below.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                        
                        /// <summary>
                        /// This block and SecCIncExmptDtl below share one type, so a change to it
                        /// affects both.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                        
                        /// <summary>
                        /// This block is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// This type is reused by IncOthSrc, OS_Dividend, OS_Others, TotalSec23FBB,
                    /// Sec23FBB and SecBCIncExmptDtl. Unlike SchedulePTITypeJson, it has no
                    /// CurrYrLossShareByInvstFund field.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        
                        /// <summary>
                        /// This value is stored as given, not derived from AmountOfInc.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        
                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// This type pairs a section code with an optional amounts block that is
                    /// omitted when null.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// This property has no filter, so a null code is written as JSON null.
                        /// </summary>
                        public string SectionCode { get; set; }
                        
                        /// <summary>
                        /// The nested type refers back to SchedulePTITypeOS23FBBJson, so exemption
                        /// details carry the same three amounts as the other OS blocks.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }
            
            /// <summary>
            /// Amounts here are stored as given. Nothing in this class adds Surcharge12Perc and
            /// HealthEducationCess into TotalAdditionalTax, or subtracts TaxesPaid to get
            /// NetTaxPayable.
            /// </summary>
            public class ScheduleTPSAJson
            {
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long Surcharge12Perc { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long HealthEducationCess { get; set; }
                
                /// <summary>
                /// This total is set by the caller; it is not computed in this class.
                /// </summary>
                public long TotalAdditionalTax { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long TaxesPaid { get; set; }
                
                /// <summary>
                /// This value is stored, not derived from TotalAdditionalTax and TaxesPaid.
                /// </summary>
                public long NetTaxPayable { get; set; }
                
                /// <summary>
                /// A null list is omitted. TotalAmountDeposited below is not summed from its Amount
                /// values.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITR3_22MainJson.ITRJSon.ScheduleTPSAJson.DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                
                /// <summary>
                /// This total is stored as given.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
                
                /// <summary>
                /// In each deposit entry, all fields serialize without filters. DateDep is a plain
                /// string whose format is not checked here.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string BSRCode { get; set; }
                    
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string BankBranchName { get; set; }
                    
                    /// <summary>
                    /// The date is stored as text and passed through unchanged.
                    /// </summary>
                    public string DateDep { get; set; }
                    
                    /// <summary>
                    /// The serial number is a long, so it is written as a JSON number.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    
                    /// <summary>
                    /// This is a plain long, written as 0 when unset.
                    /// </summary>
                    public long Amount { get; set; }
                }
                
                /// <summary>
                /// This class has a year string and an amount, both unfiltered.
                /// </summary>
                public class ScheduleTPSADtlsJSon
                {
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string FinYr { get; set; }
                    
                    /// <summary>
                    /// This is a plain long, written as 0 when unset.
                    /// </summary>
                    public long Amount { get; set; }
                }
            }
            
            /// <summary>
            /// This class holds one list of per-country entries, and each entry has five
            /// income-head blocks and a country total.
            /// </summary>
            public class ScheduleFSIJson
            {
                /// <summary>
                /// This list has no NullValueHandling attribute, so an unassigned list is written
                /// as null.
                /// </summary>
                public System.Collections.Generic.List<ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                
                /// <summary>
                /// None of the six block properties is filtered. A head left null is written as
                /// JSON null, not omitted.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string CountryName { get; set; }
                    
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }
                    
                    /// <summary>
                    /// This property has no filter, so null is written as JSON null.
                    /// </summary>
                    public string TaxIdentificationNo { get; set; }
                    
                    /// <summary>
                    /// IncFromSal and the next four heads share ScheduleFSIIncType, so a field
                    /// added to that type shows up under every head.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType IncFromSal { get; set; }

                    /// <summary>
                    /// This block is written as JSON null when unset.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType IncFromHP { get; set; }

                    /// <summary>
                    /// This block is written as JSON null when unset.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType IncFromBusiness { get; set; }

                    /// <summary>
                    /// This block is written as JSON null when unset.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType IncCapGain { get; set; }

                    /// <summary>
                    /// This block is written as JSON null when unset.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType IncOthSrc { get; set; }

                    /// <summary>
                    /// TotalCountryWise is a separate type and is not summed from the five heads.
                    /// The caller must keep it consistent with them.
                    /// </summary>
                    public ITR3_22MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalcountrywiseJSon TotalCountryWise { get; set; }
                    
                    /// <summary>
                    /// This class has four amounts plus an optional relief code that is dropped
                    /// when null or empty.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long TaxPaidOutsideInd { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long TaxPayableinInd { get; set; }
                        
                        /// <summary>
                        /// TaxReliefinInd is stored as given and not computed from the paid and
                        /// payable amounts.
                        /// </summary>
                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// OPTIONAL
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// Omits DTAAReliefUs90or90A for null or "", so a head with no relief code
                        /// has no such key.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// This class has the same four amounts as ScheduleFSIIncType but no relief
                    /// code, so it serializes as exactly four numbers.
                    /// </summary>
                    public class TotalcountrywiseJSon
                    {
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long TaxPaidOutsideInd { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long TaxPayableinInd { get; set; }
                        
                        /// <summary>
                        /// This is a plain long, written as 0 when unset.
                        /// </summary>
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            
            public partial class ScheduleTR1Json
            {
                /// <summary>
                /// A null list is omitted. The element type ScheduleTRJson is nested in
                /// ScheduleTR1Json and referenced through ITRJSon.ScheduleTR1Json.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ITRJSon.ScheduleTR1Json.ScheduleTRJson> ScheduleTR { get; set; }
                
                /// <summary>
                /// This total is stored as given and not summed from the ScheduleTR entries.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset.
                /// </summary>
                public long TotalTaxReliefOutsideIndia { get; set; }
                
                /// <summary>
                /// This is a plain long, written as 0 when unset, independently of the two totals
                /// above.
                /// </summary>
                public long TaxReliefOutsideIndiaDTAA { get; set; }
            }
        }
    }
}
