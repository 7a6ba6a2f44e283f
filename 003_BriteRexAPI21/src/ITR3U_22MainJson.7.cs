/*
 * Holds the nested classes that Newtonsoft.Json turns into and reads from the return's JSON:
 * excise, customs and GST totals, employer or deductor details, tax deducted and credited,
 * addresses, speculative and specified income, and income notified under 89A. The classes only
 * store values and do no arithmetic or checks. Some properties have a ShouldSerialize method,
 * which Json.NET calls while writing to decide whether that key is emitted. Properties without one
 * are always written, so the zero and empty rules differ from class to class.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using Newtonsoft.Json.Converters;
    using Newtonsoft.Json.Schema;

    public partial class ITR3U_22MainJson
    {

        public partial class ITRJSon
        {
            /// <summary>
            /// None of the ten properties has a ShouldSerialize method, so each is written even
            /// when it is zero. Nothing here adds the other nine into TotExciseCustomsVAT; it holds
            /// whatever value is assigned to it.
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
            /// Both strings have no conditional method, so the serializer's own settings decide
            /// what happens when one is null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }

            }

            /// <summary>
            /// Most amounts here are left out of the JSON when they are zero and written when they
            /// are not. The test is != 0, so negative amounts are written too.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                /// <summary>
                /// Json.NET looks for a method named ShouldSerialize followed by the property name
                /// and skips the key when it returns false. For example, TaxDeductedOwnHands = 0
                /// drops the key, while 2500 writes "TaxDeductedOwnHands": 2500.
                /// </summary>
                public bool ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0)
                        return true;

                    return false;
                }

                public long TaxDeductedIncome { get; set; }
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;

                    return false;
                }


                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;

                    return false;
                }

                /// <summary>
                /// Unlike its neighbours, this amount has no ShouldSerialize method, so it is
                /// written even when it is 0.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }
                public bool ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0)
                        return true;

                    return false;
                }

                public long TaxClaimedTDS { get; set; }
                public bool ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0)
                        return true;

                    return false;
                }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                /// <summary>
                /// A null or empty PAN is left out. A string of only spaces is not empty, so it is
                /// still written.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;

                    return true;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return false;

                    return true;
                }

            }

            /// <summary>
            /// AddrDetail, CityOrTownOrDistrict and StateCode are always written. PinCode and
            /// ZipCode are dropped when they are unset.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public long PinCode { get; set; }
                /// <summary>
                /// PinCode is a long, so unset means 0. The key is then left out rather than
                /// written as 0.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;

                    return true;
                }

                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;

                    return true;
                }
            }

            /// <summary>
            /// Has the same fields and omission rules as AddressDetailJson, plus a CountryCode that
            /// is always written.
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
                    if (PinCode == 0)
                        return false;

                    return true;
                }

                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;

                    return true;
                }

            }
            /// <summary>
            /// Nothing checks that IncOfCurYrAfterSetOff equals IncOfCurYrUnderThatHead minus
            /// BusLossSetoff; all three are stored as given and always written.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }

                public long BusLossSetoff { get; set; }

                public long IncOfCurYrAfterSetOff { get; set; }
            }
        
            /// <summary>
            /// Has the same three fields as SpeculativeIncJSon, always written, but as a separate
            /// type.
            /// </summary>
            public class SpecifiedIncJSon { 
                public long IncOfCurYrUnderThatHead { get; set; }

                public long BusLossSetoff { get; set; }

                public long IncOfCurYrAfterSetOff { get; set; }
    }
            /// <summary>
            /// Both the country code and the amount are always written, with no ShouldSerialize
            /// test.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }

                public long NOT89AAmount { get; set; }
            }


        }
    }
}
