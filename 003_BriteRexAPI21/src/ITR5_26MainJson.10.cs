/*
 * Defines data classes, nested inside ITR5_26MainJson.ITRJson.ITR5Json, that Json.NET turns into
 * JSON objects whose keys are the names given in their JsonProperty attributes. The classes hold
 * no computation, only data and rules for what gets written. Some classes are containers that hold
 * a list of detail rows in a nested class, and EquityOrUnitSec94TypeMFonSTTJson embeds a
 * DeductSec48Json. Keys are dropped from the output in two ways: NullValueHandling.Ignore omits a
 * null reference, and a public ShouldSerializeX method, which Json.NET finds by name, omits key X
 * when it returns false. Properties with neither rule follow the serializer's own settings, so by
 * default a zero long is still written as 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    /// <summary>
    /// Root Json of ITR5 to generate Json of ITR5 from it.
    /// </summary>
    public partial class ITR5_26MainJson
    { 
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class VerificationJson
                {
                    /// <summary>
                    /// Holds only string properties with no omission rules, so each key is written
                    /// even when its value is null; Date is passed through as whatever text the
                    /// caller stores, with no format imposed here.
                    /// </summary>
                    public class DeclarationJSon
                    {
                        [JsonProperty("AssesseeVerName")]
                        public string AssesseeVerName{ get; set; }

                        [JsonProperty("FatherName")]
                        public string FatherName{ get; set; }

                        [JsonProperty("AssesseeVerPAN")]
                        public string AssesseeVerPAN{ get; set; }

                        [JsonProperty("Capacity")]
                        public string Capacity{ get; set; }

                        [JsonProperty("Place")]
                        public string Place{ get; set; }

                        [JsonProperty("Date")]
                        public string Date{ get; set; }
                    } 
                }

                /// <summary>
                /// Unlike AddressDetailJson, PinCode has no ShouldSerialize method, so a PinCode of
                /// 0 is written as "PinCode":0 instead of being left out.
                /// </summary>
                public class AddressDetail80GJson
                {
                    [JsonProperty("AddrDetail")]
                    public string AddrDetail{ get; set; }

                    [JsonProperty("CityOrTownOrDistrict")]
                    public string CityOrTownOrDistrict{ get; set; }

                    [JsonProperty("StateCode")]
                    public string StateCode{ get; set; }

                    [JsonProperty("PinCode")]
                    public long PinCode{ get; set; }
                }

                /// <summary>
                /// Container whose only key is a list of detail rows. With no NullValueHandling on
                /// the list, a null list is handled by the serializer settings, which by default
                /// write "OthersIncDtls":null, while an empty list is written as [].
                /// </summary>
                public class OthersIncJson
                { 
                    [JsonProperty("OthersIncDtls")]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        [JsonProperty("NatureExempt")]
                        public string NatureExempt{ get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing NatureExempt. It returns false for
                        /// null or "", so those rows carry no NatureExempt key. A value of " " is
                        /// not empty and is written.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            bool resp = true;
                            if (string.IsNullOrEmpty(NatureExempt))
                                resp = false;
                            return resp;
                        }

                        /// <summary>
                        /// OthNatOfInc and OthAmount have no omission rule, so every row writes
                        /// both keys, with OthAmount appearing as 0 when unset.
                        /// </summary>
                        [JsonProperty("OthNatOfInc")]
                        public string OthNatOfInc{ get; set; }

                        [JsonProperty("OthAmount")]
                        public long OthAmount{ get; set; }
                    }
                }

                public class UnutilizedCgJson
                { 
                    /// <summary>
                    /// A null list drops the UnutilizedCgPrvYrDtls key entirely, but an empty list
                    /// is not null and is written as [].
                    /// </summary>
                    [JsonProperty("UnutilizedCgPrvYrDtls",NullValueHandling=NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        [JsonProperty("PrvYrInWhichAsstTrnsfrd")]
                        public string PrvYrInWhichAsstTrnsfrd{ get; set; }

                        [JsonProperty("SectionClmd")]
                        public string SectionClmd{ get; set; }

                        /// <summary>
                        /// The Ignore setting covers null, and ShouldSerializeYrInWhichAssetAcq
                        /// below also drops "". The key therefore appears only when the string has
                        /// at least one character.
                        /// </summary>
                        [JsonProperty("YrInWhichAssetAcq", NullValueHandling = NullValueHandling.Ignore)]
                        public string YrInWhichAssetAcq { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty string. For example, "" gives false
                        /// and the key is omitted, while "2019" gives true and the key is written.
                        /// </summary>
                        public bool ShouldSerializeYrInWhichAssetAcq()
                        {
                            if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) 
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Both amounts are written in every row, so a row with AmtUtilized 0 still
                        /// shows "AmtUtilized":0.
                        /// </summary>
                        [JsonProperty("AmtUtilized")]
                        public long AmtUtilized{ get; set; }

                        [JsonProperty("AmtUnutilized")]
                        public long AmtUnutilized{ get; set; }
                    }
                }

                public class TrnsfImmblPrprtyJson
                { 
                    /// <summary>
                    /// Null drops the TrnsfImmblPrprtyDtls key; an empty list is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty("TrnsfImmblPrprtyDtls",NullValueHandling=NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        [JsonProperty("NameOfBuyer")]
                        public string NameOfBuyer{ get; set; }

                        /// <summary>
                        /// PANofBuyer, AaadhaarOfBuyer and ZipCode use the same pair of rules:
                        /// Ignore removes null, and the matching ShouldSerialize method removes "".
                        /// A row can therefore carry any mix of these three keys, including none of
                        /// them.
                        /// </summary>
                        [JsonProperty("PANofBuyer", NullValueHandling = NullValueHandling.Ignore)]
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Checked by Json.NET through its name, ShouldSerialize followed by the
                        /// property name. Renaming either the method or the property separately
                        /// breaks the pairing, and the key is then written even when empty.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer)) 
                                return true;
                            else
                                return false;
                        }

                        [JsonProperty("AaadhaarOfBuyer", NullValueHandling = NullValueHandling.Ignore)]
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) 
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// A float is written as a JSON number. Because float keeps about seven
                        /// significant digits, a share such as 33.333333 may be written slightly
                        /// rounded.
                        /// </summary>
                        [JsonProperty("PercentageShare")]
                        public float PercentageShare{ get; set; }

                        [JsonProperty("Amount")]
                        public long Amount{ get; set; }

                        [JsonProperty("AddressOfProperty")]
                        public string AddressOfProperty{ get; set; }

                        [JsonProperty("StateCode")]
                        public string StateCode{ get; set; }

                        /// <summary>
                        /// PinCode in this row has no ShouldSerialize method, so 0 is written even
                        /// when ZipCode carries the postal code instead.
                        /// </summary>
                        [JsonProperty("PinCode")]
                        public long PinCode{ get; set; }

                        [JsonProperty("ZipCode", NullValueHandling = NullValueHandling.Ignore)]
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (!string.IsNullOrEmpty(ZipCode)) 
                                return true;
                            else
                                return false;
                        }
                    } 
                }

                public class NRICgDTAAJson
                { 
                    /// <summary>
                    /// No NullValueHandling is set here, so a null list falls to the serializer
                    /// settings, which write null by default.
                    /// </summary>
                    [JsonProperty("NRIDTAADtls")]
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    public class NRIDTAADtlsJson
                    {
                        [JsonProperty("DTAAamt")]
                        public long DTAAamt{ get; set; }

                        [JsonProperty("ItemNoincl")]
                        public string ItemNoincl{ get; set; }

                        [JsonProperty("CountryName")]
                        public string CountryName{ get; set; }

                        [JsonProperty("CountryCode")]
                        public string CountryCode{ get; set; }

                        [JsonProperty("DTAAarticle")]
                        public string DTAAarticle{ get; set; }

                        /// <summary>
                        /// The three rate fields are floats and have no omission rule, so an unset
                        /// rate is written as 0.
                        /// </summary>
                        [JsonProperty("RateAsPerTreaty")]
                        public float RateAsPerTreaty{ get; set; }

                        [JsonProperty("TaxRescertifiedFlag")]
                        public string TaxRescertifiedFlag{ get; set; }

                        [JsonProperty("SecITAct")]
                        public string SecITAct{ get; set; }

                        [JsonProperty("RateAsPerITAct")]
                        public float RateAsPerITAct{ get; set; }

                        [JsonProperty("ApplicableRate")]
                        public float ApplicableRate{ get; set; }
                    }
                }

                /// <summary>
                /// Holds the amounts and embeds a DeductSec48Json object. All long keys are written
                /// even at 0, since none has a ShouldSerialize method.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    [JsonProperty("FullConsideration")]
                    public long FullConsideration{ get; set; }

                    /// <summary>
                    /// When DeductSec48 is null the key is omitted; when it is set, its five long
                    /// fields are all written as a nested object.
                    /// </summary>
                    [JsonProperty("DeductSec48", NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48{ get; set; }

                    [JsonProperty("BalanceCG")]
                    public long BalanceCG{ get; set; }

                    [JsonProperty("LossSec94of7Or94of8")]
                    public long LossSec94of7Or94of8{ get; set; }

                    [JsonProperty("CapgainonAssets")]
                    public long CapgainonAssets{ get; set; }

                }

                /// <summary>
                /// No field here has an omission rule, and nothing in this class computes TotalDedn
                /// from the other four values. The caller must set TotalDedn itself for the output
                /// to carry a total.
                /// </summary>
                public class DeductSec48Json
                {
                    [JsonProperty("Reduction48iii")]
                    public long Reduction48iii{ get; set; }

                    [JsonProperty("AquisitCost")]
                    public long AquisitCost{ get; set; }

                    [JsonProperty("ImproveCost")]
                    public long ImproveCost{ get; set; }

                    [JsonProperty("ExpOnTrans")]
                    public long ExpOnTrans{ get; set; }

                    [JsonProperty("TotalDedn")]
                    public long TotalDedn{ get; set; }

                }

                /// <summary>
                /// Five long buckets, all always written. This class differs from
                /// DateRangeTypeOSJson only in the second key, which is Upto15Of9 here and
                /// Up16Of6To15Of9 there, so the two classes cannot be swapped without changing the
                /// JSON.
                /// </summary>
                public class DateRangeJson
                {
                    [JsonProperty("Upto15Of6")]
                    public long Upto15Of6{ get; set; }

                    [JsonProperty("Upto15Of9")]
                    public long Upto15Of9{ get; set; }

                    [JsonProperty("Up16Of9To15Of12")]
                    public long Up16Of9To15Of12{ get; set; }

                    [JsonProperty("Up16Of12To15Of3")]
                    public long Up16Of12To15Of3{ get; set; }

                    [JsonProperty("Up16Of3To31Of3")]
                    public long Up16Of3To31Of3{ get; set; }
                }

                /// <summary>
                /// Same shape as DateRangeJson apart from the second key name, Up16Of6To15Of9.
                /// Every bucket is written, including zeros.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    [JsonProperty("Upto15Of6")]
                    public long Upto15Of6{ get; set; }

                    [JsonProperty("Up16Of6To15Of9")]
                    public long Up16Of6To15Of9{ get; set; }

                    [JsonProperty("Up16Of9To15Of12")]
                    public long Up16Of9To15Of12{ get; set; }

                    [JsonProperty("Up16Of12To15Of3")]
                    public long Up16Of12To15Of3{ get; set; }

                    [JsonProperty("Up16Of3To31Of3")]
                    public long Up16Of3To31Of3{ get; set; }
                }

                /// <summary>
                /// All nine longs are written even at 0. TotExciseCustomsVAT is stored as given;
                /// nothing here adds up the other eight values to produce it.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    [JsonProperty("UnionExciseDuty")]
                    public long UnionExciseDuty{ get; set; }

                    [JsonProperty("ServiceTax")]
                    public long ServiceTax{ get; set; }

                    [JsonProperty("VATorSaleTax")]
                    public long VATorSaleTax{ get; set; }

                    [JsonProperty("CentralGoodServiceTax")]
                    public long CentralGoodServiceTax{ get; set; }

                    [JsonProperty("StateGoodServiceTax")]
                    public long StateGoodServiceTax{ get; set; }

                    [JsonProperty("IntegratedGoodServiceTax")]
                    public long IntegratedGoodServiceTax{ get; set; }

                    [JsonProperty("UnionTerrGoodServiceTax")]
                    public long UnionTerrGoodServiceTax{ get; set; }

                    [JsonProperty("OthDutyTaxCess")]
                    public long OthDutyTaxCess{ get; set; }

                    [JsonProperty("TotExciseCustomsVAT")]
                    public long TotExciseCustomsVAT{ get; set; }

                }

                public class TaxDeductCreditDtlsJson
                {
                    /// <summary>
                    /// On a long, NullValueHandling.Ignore never applies because a long cannot be
                    /// null. The key is actually dropped by ShouldSerializeTaxDeductedOwnHands when
                    /// the value is 0.
                    /// </summary>
                    [JsonProperty("TaxDeductedOwnHands", NullValueHandling = NullValueHandling.Ignore)]
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Returns false only for exactly 0. For example, 0 omits the key, 1500 writes
                    /// "TaxDeductedOwnHands":1500, and a negative value such as -10 is still
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        bool resp = true;
                        if (TaxDeductedOwnHands == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Follows the same zero-omission rule as TaxDeductedOwnHands: 0 drops the key
                    /// and any other value, negative included, is written.
                    /// </summary>
                    [JsonProperty("TaxDeductedIncome", NullValueHandling = NullValueHandling.Ignore)]
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        bool resp = true;
                        if (TaxDeductedIncome == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Also omitted when 0 through its ShouldSerialize method below, since the
                    /// Ignore setting has no effect on a long.
                    /// </summary>
                    [JsonProperty("TaxDeductedTDS", NullValueHandling = NullValueHandling.Ignore)]
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        bool resp = true;
                        if (TaxDeductedTDS == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// This is the only amount in the class without a ShouldSerialize method, so 0
                    /// is still written as "TaxClaimedOwnHands":0 while the other amounts at 0
                    /// vanish.
                    /// </summary>
                    [JsonProperty("TaxClaimedOwnHands")]
                    public long TaxClaimedOwnHands{ get; set; }

                    /// <summary>
                    /// Dropped at 0 by ShouldSerializeTaxClaimedIncome; any other value, negative
                    /// included, is written.
                    /// </summary>
                    [JsonProperty("TaxClaimedIncome", NullValueHandling = NullValueHandling.Ignore)]
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        bool resp = true;
                        if (TaxClaimedIncome == 0)
                            resp = false;
                        return resp;
                    }    

                    /// <summary>
                    /// Dropped at 0 by ShouldSerializeTaxClaimedTDS, which follows the same rule as
                    /// the other amount checks in this class.
                    /// </summary>
                    [JsonProperty("TaxClaimedTDS", NullValueHandling = NullValueHandling.Ignore)]
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        bool resp = true;
                        if (TaxClaimedTDS == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Null is covered by Ignore, and "" is caught by the ShouldSerialize method
                    /// below, so the key appears only with a non-empty value.
                    /// </summary>
                    [JsonProperty("TaxClaimedSpouseOthPrsnPAN", NullValueHandling = NullValueHandling.Ignore)]
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        bool resp = true;
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Follows the same rule as TaxClaimedSpouseOthPrsnPAN: null or "" removes the
                    /// key, and any other string is written as is.
                    /// </summary>
                    [JsonProperty("SpouseOthPrsnAadhaar", NullValueHandling = NullValueHandling.Ignore)]
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        bool resp = true;
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                            resp = false;
                        return resp;
                    }
                }

                /// <summary>
                /// Both PinCode and ZipCode can be left out independently. Setting neither writes
                /// only AddrDetail, CityOrTownOrDistrict and StateCode, while setting both writes
                /// both keys.
                /// </summary>
                public class AddressDetailJson
                {
                    [JsonProperty("AddrDetail")]
                    public string AddrDetail{ get; set; }

                    [JsonProperty("CityOrTownOrDistrict")]
                    public string CityOrTownOrDistrict{ get; set; }

                    [JsonProperty("StateCode")]
                    public string StateCode{ get; set; }

                    /// <summary>
                    /// A long cannot be null, so the Ignore setting never applies here. PinCode 0
                    /// is removed by ShouldSerializePinCode, while a value such as 560001 is
                    /// written.
                    /// </summary>
                    [JsonProperty("PinCode", NullValueHandling = NullValueHandling.Ignore)]
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        bool resp = true;
                        if (PinCode == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Removed when null or "" through ShouldSerializeZipCode; any other string is
                    /// written unchanged.
                    /// </summary>
                    [JsonProperty("ZipCode", NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        bool resp = true;
                        if (string.IsNullOrEmpty(ZipCode))
                            resp = false;
                        return resp;
                    }
                }

                /// <summary>
                /// Matches AddressDetailJson but adds CountryCode, which has no omission rule and
                /// is therefore written even when null.
                /// </summary>
                public class AddressDetailWithZipCodeJson
                {
                    [JsonProperty("AddrDetail")]
                    public string AddrDetail{ get; set; }

                    [JsonProperty("CityOrTownOrDistrict")]
                    public string CityOrTownOrDistrict{ get; set; }

                    [JsonProperty("StateCode")]
                    public string StateCode{ get; set; }

                    [JsonProperty("CountryCode")]
                    public string CountryCode{ get; set; }

                    /// <summary>
                    /// As in AddressDetailJson, a PinCode of 0 is omitted by the method below; any
                    /// non-zero value, negative included, is written.
                    /// </summary>
                    [JsonProperty("PinCode", NullValueHandling = NullValueHandling.Ignore)]
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        bool resp = true;
                        if (PinCode == 0)
                            resp = false;
                        return resp;
                    }

                    /// <summary>
                    /// Omitted when null or "" by ShouldSerializeZipCode, so an address can carry
                    /// PinCode, ZipCode, both, or neither.
                    /// </summary>
                    [JsonProperty("ZipCode", NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        bool resp = true;
                        if (string.IsNullOrEmpty(ZipCode))
                            resp = false;
                        return resp;
                    }

                }

                /// <summary>
                /// Holds three plain longs with no omission rule. IncOfCurYrAfterSetOff is stored
                /// as given and is not derived here from the other two fields.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    [JsonProperty("IncOfCurYrUnderThatHead")]
                    public long IncOfCurYrUnderThatHead{ get; set; }

                    [JsonProperty("BusLossSetoff")]
                    public long BusLossSetoff{ get; set; }

                    [JsonProperty("IncOfCurYrAfterSetOff")]
                    public long IncOfCurYrAfterSetOff{ get; set; }
                }

                /// <summary>
                /// Has the same three keys and the same rules as SpeculativeIncJSon. The separate
                /// type lets the two appear under different parent properties while producing
                /// identical JSON shapes.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    [JsonProperty("IncOfCurYrUnderThatHead")]
                    public long IncOfCurYrUnderThatHead{ get; set; }

                    [JsonProperty("BusLossSetoff")]
                    public long BusLossSetoff{ get; set; }

                    [JsonProperty("IncOfCurYrAfterSetOff")]
                    public long IncOfCurYrAfterSetOff{ get; set; }

                }
            }                        
        }
    }
}
