/*
 * Holds the plain data classes, nested inside ITR3U_25MainJson.ITRJSon, that Newtonsoft.Json
 * converts to and from JSON. Each public property becomes a key with exactly the same name, and
 * each nested class becomes a nested object or array. Properties marked with
 * NullValueHandling.Ignore are left out when they are null, and each ShouldSerialize method leaves
 * out its property when it is an empty string or a zero long. Apart from those methods, the
 * classes hold only auto-properties, some with starting values. Each ScheduleESOP…_TypeJson class
 * declares its own nested ScheduleESOPEventDtlsJson, so detail objects of one cannot be assigned
 * to another's property.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2122_TypeJson
                {
                    /// <summary>
                    /// Written on every serialization, including when it is zero, because no
                    /// ShouldSerialize method or ignore rule covers it here.
                    /// </summary>
                    public long TaxPayableCurrentAY { get; set; }

                    public long BalanceTaxCF { get; set; }

                    /// <summary>
                    /// Groups the event rows for one SecurityType together with the ceasing fields.
                    /// It is a separate type from the like-named classes in the other ScheduleESOP
                    /// types, even though its members are identical.
                    /// </summary>
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        /// <summary>
                        /// The attribute belongs to the list property below despite the blank line.
                        /// A null list is left out of the JSON entirely, while an empty list is
                        /// still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Kept as a string, so no date parsing or format check happens here.
                            /// The value is written exactly as assigned.
                            /// </summary>
                            public string Date { get; set; }

                            public long TaxAttributedAmt { get; set; }
                        }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }
                    }
                }

                /// <summary>
                /// Carries an assessment year, the amount brought forward, the event details, and
                /// the attributed, payable and carried-forward totals. The same member set appears
                /// in ScheduleESOP2324_TypeJson and ScheduleESOP2425_TypeJson.
                /// </summary>
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }

                            public long TaxAttributedAmt { get; set; }
                        }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }
                    }


                    /// <summary>
                    /// This is not marked with NullValueHandling.Ignore, so a null value is written
                    /// as JSON null under default serializer settings.
                    /// </summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// No JsonProperty name is given, so the JSON key is the property name as it
                    /// stands. This class and the two that follow all emit the key
                    /// TotalTaxAttributedAmt22.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }

                            public long TaxAttributedAmt { get; set; }
                        }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }
                    }

                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                /// <summary>
                /// Its members match ScheduleESOP2324_TypeJson, but it is a distinct type with its
                /// own nested detail class.
                /// </summary>
                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }
                    }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                /// <summary>
                /// Holds only an assessment year and a carried-forward balance; there is no
                /// event-detail block here.
                /// </summary>
                public class ScheduleESOP2526_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }


            }

            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                /// <summary>
                /// Unlike PinCode in AddressDetailJson, this one has no ShouldSerialize method, so
                /// a zero pin is still written as 0.
                /// </summary>
                public long PinCode { get; set; }
            }

            public class OthersIncJson
            {
                /// <summary>
                /// When OthersIncDtls is null the key is omitted, so a reader of the JSON sees no
                /// OthersIncDtls at all rather than a null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }

                    public long OthAmount { get; set; }
                }
            }

            public class OthersIncDtlsExemptJson
            {
                public string NatureofDescDivName { get; set; }

                public long OthDividendAmt { get; set; }

                /// <summary>
                /// Follows the same null rule as the other detail lists; an empty list still
                /// appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Newtonsoft finds this method by reflection through its name:
                    /// "ShouldSerialize" plus the exact property name. If OthNatOfInc is renamed
                    /// without renaming this method, the property silently goes back to always
                    /// being written. For example, "" and null are both left out, but " " is kept,
                    /// because it is neither null nor empty.
                    /// </summary>
                    public Boolean ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// OthAmount has no ShouldSerialize method, so a row whose OthNatOfInc is left
                    /// out still carries its amount, even when that amount is 0.
                    /// </summary>
                    public long OthAmount { get; set; }
                }
            }

            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    public string SectionClmd { get; set; }

                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// Leaves YrInWhichAssetAcq out when it is null or "". Deserialization ignores
                    /// this method, so a missing key just leaves the property null.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }


                    public long AmtUtilized { get; set; }

                    public long AmtUnutilized { get; set; }

                    public string DateofWithdrawalBE { get; set; }

                    /// <summary>
                    /// Applies the same empty-string rule to DateofWithdrawalBE. AmtUtilized and
                    /// AmtUnutilized have no such rule and are always written.
                    /// </summary>
                    public bool ShouldSerializeDateofWithdrawalBE()
                    {
                        if (!String.IsNullOrEmpty(DateofWithdrawalBE))
                            return true;
                        else
                            return false;
                    }
                }
            }

            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }

                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// A buyer row may therefore omit the PAN, the Aadhaar, or both. Nothing here
                    /// requires either of them to be present.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }

                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Single-precision value, written as a JSON number. Its range is not checked,
                    /// so any float is accepted.
                    /// </summary>
                    public float PercentageShare { get; set; }

                    public long Amount { get; set; }

                    public string AddressOfProperty { get; set; }

                    public string StateCode { get; set; }

                    public long PinCode { get; set; }
                    /// <summary>
                    /// Zero is treated as "no pin": 0 drops the key, while any other value,
                    /// including a negative one, is written.
                    /// </summary>
                    public Boolean ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// The zip code has its own omission rule that is independent of PinCode. When
                    /// both are set, both keys are written.
                    /// </summary>
                    public string ZipCode { get; set; }
                    public Boolean ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Starts as "91" for every new instance and for JSON that lacks the key. It
                    /// has no omission rule, so it is always written, and setting it to null writes
                    /// null under default settings.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";

                }
            }


            public class NRICgDTAAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }

                    public string ItemNoincl { get; set; }

                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string DTAAarticle { get; set; }

                    /// <summary>
                    /// This rate, RateAsPerITAct and ApplicableRate are independent floats. Nothing
                    /// here derives ApplicableRate from the other two.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }

                    public string TaxRescertifiedFlag { get; set; }

                    public string SecITAct { get; set; }

                    public float RateAsPerITAct { get; set; }

                    public float ApplicableRate { get; set; }

                }
            }

            /// <summary>
            /// The four longs are always written. Only DeductSec48 can disappear from the output,
            /// and only when it is null.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public DeductSec48Json DeductSec48 { get; set; }

                public long BalanceCG { get; set; }

                public long LossSec94of7Or94of8 { get; set; }

                public long CapgainonAssets { get; set; }
            }

            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                /// <summary>
                /// TotalDedn is a stored value, not computed from the three fields above. With
                /// AquisitCost 100, ImproveCost 20 and ExpOnTrans 5, it still stays 0 unless it is
                /// assigned.
                /// </summary>
                public long TotalDedn { get; set; }
            }

            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }

            /// <summary>
            /// Each bucket starts at zero, and none has an omission rule. Unset buckets are
            /// therefore written as 0 instead of being left out.
            /// </summary>
            public class DateRangeTypeJson
            {
                public long Upto15Of6 { get; set; } = 0;

                public long Upto15Of9 { get; set; } = 0;

                public long Up16Of9To15Of12 { get; set; } = 0;

                public long Up16Of12To15Of3 { get; set; } = 0;

                public long Up16Of3To31Of3 { get; set; } = 0;

            }

            /// <summary>
            /// Differs from DateRangeTypeJson only in its second bucket: Up16Of6To15Of9 replaces
            /// Upto15Of9. JSON produced for one type therefore does not fill that bucket in the
            /// other.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; } = 0;

                public long Up16Of6To15Of9 { get; set; } = 0;

                public long Up16Of9To15Of12 { get; set; } = 0;

                public long Up16Of12To15Of3 { get; set; } = 0;

                public long Up16Of3To31Of3 { get; set; } = 0;

            }

            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; } = 0;

                public long ServiceTax { get; set; } = 0;

                public long VATorSaleTax { get; set; } = 0;

                public long Cess { get; set; } = 0;

                public long CentralGoodServiceTax { get; set; } = 0;

                public long StateGoodServiceTax { get; set; } = 0;

                public long IntegratedGoodServiceTax { get; set; } = 0;

                public long UnionTerrGoodServiceTax { get; set; } = 0;

                public long OthDutyTaxCess { get; set; } = 0;

                /// <summary>
                /// TotExciseCustomsVAT is set separately from the nine amounts above. No code here
                /// keeps it in step with them.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; } = 0;

            }

            /// <summary>
            /// Apart from TaxClaimedOwnHands, each amount is written only when it is non-zero, and
            /// each string only when it is non-empty. A fully zeroed instance serializes to just
            /// {"TaxClaimedOwnHands":0}.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }

                public Boolean ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0)
                        return true;
                    else
                        return false;
                }

                public long TaxDeductedIncome { get; set; }

                public Boolean ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }

                public long TaxDeductedTDS { get; set; }

                public Boolean ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// This one has no ShouldSerialize method, so it is written even when it is 0,
                /// unlike the other amounts in this class.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }

                public Boolean ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxClaimedTDS { get; set; }

                public Boolean ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Null and "" are both omitted here. SpouseOthPrsnAadhaar below follows the same
                /// rule on its own, so either, both or neither may appear.
                /// </summary>
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                public Boolean ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }


                public string SpouseOthPrsnAadhaar { get; set; }

                public Boolean ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return false;
                    else
                        return true;
                }
            }

            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public long PinCode { get; set; }

                /// <summary>
                /// Zero means "no pin" and drops the key; ZipCode is judged separately. AddrDetail,
                /// CityOrTownOrDistrict and StateCode are always written, including as null.
                /// </summary>
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }

                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                /// <summary>
                /// Unlike TrnsfImmblPrprtyDtlsJson, this CountryCode has no starting value. When it
                /// is never set, it is written as null under default settings.
                /// </summary>
                public string CountryCode { get; set; }

                public long PinCode { get; set; }
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }

                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }

            }

            /// <summary>
            /// All three amounts start at zero and are stored independently. IncOfCurYrAfterSetOff
            /// is not computed from the other two here.
            /// </summary>
            public class BusLossCurrYearSetoffTypeJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; } = 0;

                public long BusLossSetoff { get; set; } = 0;

                public long IncOfCurYrAfterSetOff { get; set; } = 0;

            }

            public class IncomeNotified89ATypeJson
            {
                //NOT89ACountrycode will be like :"AE","AT","SK","XK"
                public string NOT89ACountrycode { get; set; }

                /// <summary>
                /// Always written, including 0. NOT89ACountrycode has no omission rule, so a null
                /// code is written as null under default settings.
                /// </summary>
                public long NOT89AAmount { get; set; }
            }
        }
    }
}
