/*
 * Declares plain data classes that Newtonsoft.Json maps to and from nested objects of the ITRJSon
 * payload; they hold values and contain no calculations. The only behaviour is conditional output:
 * a public bool ShouldSerializeX() method makes the serializer leave property X out when it
 * returns false, and [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] leaves out a
 * member that is null. Both rules act only when writing JSON, so reading JSON still fills every
 * property present. Amounts are long and default to 0, so an unguarded amount is written as 0
 * rather than omitted.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        public partial class ITRJSon
        {
            //2021-2022
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2122_TypeJson
                {

                    /// <summary>
                    /// The 2021-2022 event details; ScheduleESOP2223_TypeJson declares its own
                    /// class with the same name and members, so the two are distinct types and an
                    /// instance of one cannot be assigned to a property typed as the other.
                    /// </summary>
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        /// <summary>
                        /// One dated entry in the event list; Date is a plain string, so no date
                        /// format is checked or converted here.
                        /// </summary>
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }

                        }
                    }

                }
                //2022-2023 
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    /// <summary>
                    /// Inside this class the name resolves to the nested ScheduleESOPEventDtlsJson
                    /// declared just below, not to the one under ScheduleESOP2122_TypeJson.
                    /// </summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// Totals such as this and BalanceTaxCF are stored as given; nothing here sums
                    /// the event list or checks the totals against it.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }

                        }
                    }
                }
                //2023-2024
                public class ScheduleESOP2324_TypeJson
                {
                    /// <summary>
                    /// The 2023-2024 type carries only the year and a balance, with no event list.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }
            }

            /// <summary>
            /// Unlike AddressDetailJson, this address has no ShouldSerializePinCode, so a PinCode
            /// of 0 is still written as 0, and it has no ZipCode.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Every entry is written; neither the list nor its members have serialization guards,
            /// so a null list is written as null.
            /// </summary>
            public class OthersIncJson
            {
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
            }

            public class OthersIncDtlsExemptJson
            {
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }

                    public string OthNatOfInc { get; set; }

                    /// <summary>
                    /// Newtonsoft calls this by name while writing; with a null or empty
                    /// OthNatOfInc the key is dropped, so an entry may carry NatureDesc and
                    /// OthAmount alone.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                        else return true;
                    }

                    public long OthAmount { get; set; }
                }
            }

            public class UnutilizedCgJson
            {
                /// <summary>
                /// A null list is left out entirely, while an empty list is still written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                /// As with UnutilizedCgPrvYrDtls, null omits the key but an empty list appears as
                /// an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }

                    /// <summary>
                    /// PAN and Aadhaar of the buyer are guarded separately, so an entry may output
                    /// either, both or neither; an empty string counts as missing.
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
                    /// PercentageShare is a float, so fractional shares such as 33.33 are kept with
                    /// float precision.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// Every new entry starts with this country code, and it has no guard, so it is
                    /// written even when the caller never sets it.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }
            /// <summary>
            /// Rates here are floats and are stored as given; ApplicableRate is not derived from
            /// RateAsPerTreaty or RateAsPerITAct in this class.
            /// </summary>
            public class NRICgDTAAJson
            {
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }


                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            /// <summary>
            /// Figures are stored as set; BalanceCG and CapgainonAssets are not computed from
            /// FullConsideration and DeductSec48 here.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }
                /// <summary>
                /// When no deduction object is attached the DeductSec48 key is omitted instead of
                /// being written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// TotalDedn is an independent property; nothing keeps it equal to the sum of the three
            /// costs.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }

            /// <summary>
            /// Five buckets of amounts; this type and DateRangeTypeOSJson share four property names
            /// and differ in the second (Upto15Of9 here, Up16Of6To15Of9 there), so they produce
            /// different JSON keys and are not interchangeable.
            /// </summary>
            public class DaterangeJSon
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Same layout as DaterangeJSon except the second bucket's key.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// TotExciseCustomsVAT is stored as set and is not derived from the nine amounts above
            /// it.
            /// </summary>
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long Cess { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Each guarded amount is dropped from output when it is 0; for example TaxDeductedTDS
            /// = 0 leaves that key out, while 500 writes it.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public bool ShouldSerializeTaxDeductedOwnHands()
                {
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
                /// This amount has no ShouldSerialize method, so unlike its neighbours it is
                /// written even when it is 0.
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

                /// <summary>
                /// The spouse or other person's PAN and Aadhaar are omitted when null or empty,
                /// independent of whether any amount is non-zero.
                /// </summary>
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

            /// <summary>
            /// PinCode and ZipCode are each written only when set (non-zero, non-empty), so an
            /// address can carry either, both or neither.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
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
            /// Same guards as AddressDetailJson, plus an unguarded CountryCode that is written even
            /// when null.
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
            /// Holds amounts before and after loss set-off; IncOfCurYrAfterSetOff is not computed
            /// from the other two here.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            /// <summary>
            /// Same shape as SpeculativeIncJSon but a separate type, so the two cannot be assigned
            /// to each other.
            /// </summary>
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// A country code and amount pair with no guards; both are always written, null or 0
            /// included.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
        }
    }
}
