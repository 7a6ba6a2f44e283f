/*
 * Declares plain data classes that Json.NET writes to and reads from nested JSON objects; they sit
 * inside the partial ITR5U_23MainJson.ITRJson.ITR5Json and its partial PartB_ATIJson. The classes
 * only store values and compute nothing: every Total or after-set-off figure holds whatever the
 * caller assigns. Parents reach children through typed properties and lists, so serializing a root
 * walks the whole tree. The output shape is tuned per property: ShouldSerialize methods drop zero
 * numbers or empty strings, and JsonProperty attributes make some null members appear as explicit
 * nulls.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartB_ATIJson
                {
                    /// <summary>
                    /// Wraps the payment list one level down, so the JSON nests as TaxPayment2,
                    /// then TaxPayments, then the array. Total sits beside TaxPayment2, and nothing
                    /// here sums the Amt values into it.
                    /// </summary>
                    public class ScheduleIT2Json
                    {
                        public TaxPayment2Json TaxPayment2 { get; set; }
                        public long Total { get; set; }
                        public class TaxPayment2Json
                        {
                            /// <summary>
                            /// Under default settings an unset list is written as null and an empty
                            /// list as [].
                            /// </summary>
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }

                    /// <summary>
                    /// One row of the TaxPayments list. DateDep is a plain string, so its text
                    /// format is whatever the caller supplies and is not parsed or checked here.
                    /// </summary>
                    public class TaxPaymentsJson
                    {
                        public long slno { get; set; }
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                    }
                    /// <summary>
                    /// Total is stored, not derived: with the four heads set to 100, 200, 0 and 50,
                    /// Total stays 0 until the caller sets it to 350.
                    /// </summary>
                    public class HeadOfIncJson
                    {
                        public long IncomeFromHP { get; set; }
                        public long IncomeFromBP { get; set; }
                        public long IncomeFromCG { get; set; }
                        public long IncomeFromOS { get; set; }
                        public long Total { get; set; }
                    }
                }

                /// <summary>
                /// Unlike AddressDetailJson below, this class has no ShouldSerialize methods, so a
                /// PinCode left at 0 is written as 0 and unset strings are written as null.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// Json.NET calls a public bool method named ShouldSerialize plus the
                        /// property name before writing that property. When it returns false for a
                        /// null or empty NatureExempt, the key is left out entirely instead of
                        /// being written as null or "".
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            // These methods affect writing only. On reading, a missing key leaves
                            // the property at null, or at 0 for numbers.
                            if (string.IsNullOrEmpty(NatureExempt)) return false;
                            else return true;
                        }
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }


                public class UnutilizedCgJson
                {

                    /// <summary>
                    /// NullValueHandling.Include writes "UnutilizedCgPrvYrDtls": null when the list
                    /// is unset, even if the serializer settings ignore nulls, so the key is
                    /// present in every output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        public long AmtUtilized { get; set; }
                        public long AmtUnutilized { get; set; }
                    }
                }

                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// The same forced-null rule applies here, so an unset list still appears as a
                    /// null key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// PANofBuyer and AaadhaarOfBuyer are each dropped when null or empty,
                        /// independently, so a row may carry one, both or neither. NameOfBuyer has
                        /// no such check and is written even when null.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer)) return true;
                            else return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// Stored as a float, so Json.NET writes a whole share such as 50 as 50.0
                        /// rather than 50.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public long PinCode { get; set; }
                    }
                }



                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// The three rate floats are independent in code: ApplicableRate is not
                        /// computed from RateAsPerTreaty or RateAsPerITAct here.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// An unset DeductSec48 is still written as null under settings that ignore
                    /// nulls, which keeps the key in the object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are stored as given, and
                    /// no arithmetic ties them to FullConsideration or DeductSec48.
                    /// </summary>
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                }
                public class DeductSec48Json
                {
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    /// <summary>
                    /// TotalDedn is a separate stored value, not the sum of the four fields above
                    /// it.
                    /// </summary>
                    public long TotalDedn { get; set; }
                }



                /// <summary>
                /// This class differs from DateRangeTypeOSJson only in its second key, Upto15Of9
                /// here versus Up16Of6To15Of9 there. The other four keys match.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                public class ExciseCustomsVATJson
                {
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    /// <summary>
                    /// TotExciseCustomsVAT is not derived from the eight amounts above; it holds
                    /// whatever value is assigned.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }


                /// <summary>
                /// Each long here except TaxClaimedOwnHands is omitted when it equals 0, and each
                /// string is omitted when null or empty. For example, with TaxClaimedTDS 1500 and
                /// everything else at its default, the output under default settings is
                /// {"TaxClaimedOwnHands":0,"TaxClaimedTDS":1500}.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        // The test is != 0, so negative amounts are still written.
                        if (TaxDeductedOwnHands != 0) return true;
                        else return false;
                    }

                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome != 0) return true;
                        else return false;
                    }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// This property has no ShouldSerialize method, so its 0 is not suppressed the
                    /// way its neighbours' zeros are.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome != 0) return true;
                        else return false;
                    }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS != 0) return true;
                        else return false;
                    }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false;
                        else return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false;
                        else return true;
                    }
                }
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode and ZipCode are dropped separately: a PinCode of 0 or a null or
                    /// empty ZipCode removes that key. An address with only a ZipCode therefore
                    /// writes no PinCode, and nothing here requires exactly one of the two.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false;
                        else return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }

                }
                /// <summary>
                /// This class has the same members and omission rules as AddressDetailJson, plus
                /// CountryCode. CountryCode has no ShouldSerialize method and is written as null
                /// when unset.
                /// </summary>
                public class AddressDetailWithZipCodeJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }

                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false;
                        else return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }

                }

                /// <summary>
                /// SpeculativeIncJSon and SpecifiedIncJSon have identical members but are separate
                /// types. IncOfCurYrAfterSetOff is stored rather than computed, so income of 1000
                /// with a set-off of 300 does not yield 700 unless the caller assigns it.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class SpecifiedIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
        }
    }
}
