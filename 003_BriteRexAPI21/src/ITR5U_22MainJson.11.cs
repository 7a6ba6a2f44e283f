/*
 * Defines the data shapes that Newtonsoft.Json writes and reads for amounts named after sections
 * of a tax return: capital gain deductions, amounts split across date bands, indirect taxes,
 * deductor identity, tax credits, addresses, and speculative or specified income. Each class holds
 * only properties, plus in some classes ShouldSerialize methods, and all of them are nested inside
 * ITR5Json, so callers reach them through that path. Newtonsoft.Json calls a ShouldSerialize
 * method for its matching property on each write, and a false result leaves that key out of the
 * JSON instead of writing zero or an empty string.
 */
using System;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Schema.Generation;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Capital Gain - Details of Equity or unit sold having STT paid deduction u/s 94(7)
                public partial class EquityOrUnitSec94TypeMFonSTTJson 
                {
                }
                #endregion Capital Gain - Details of Equity or unit sold having STT paid deduction u/s 94(7)

                #region Capital Gain - Provisions for deducation under section 48 for calculation for capital gains
                public class DeductSec48Json
                {
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    /// <summary>
                    /// TotalDedn is stored as set; nothing in this class adds the other four
                    /// amounts or checks that they match, so the caller must fill it consistently.
                    /// </summary>
                    public long TotalDedn { get; set; }
                }
                #endregion Capital Gain - Provisions for deducation under section 48 for calculation for capital gains

                #region Date Range Capital Gain Section
                /// <summary>
                /// The five band amounts are independent values, and no property here sums or
                /// validates them against a total.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    /// <summary>
                    /// This second key is Upto15Of9, while DateRangeTypeOSJson uses Up16Of6To15Of9
                    /// in the same position, so the two types write different JSON keys and cannot
                    /// be swapped.
                    /// </summary>
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                #endregion Date Range Capital Gain Section

                #region Date Range Others or b/f losses of earlier year Section
                /// <summary>
                /// The shape matches DateRangeJson except for the second property name, which
                /// changes the emitted key.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                #endregion Date Range Others or b/f losses of earlier year Section

                #region Details of Excise,Customs and VAT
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
                    /// The total is a plain stored field and is not derived from the eight tax
                    /// fields above it.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }
                #endregion Details of Excise,Customs and VAT

                #region Employer Or Deductor Or Collector Details
                /// <summary>
                /// Neither string has a ShouldSerialize method, so under default Newtonsoft.Json
                /// settings a null TAN or name is written as a JSON null instead of being dropped.
                /// </summary>
                public class EmployerOrDeductorOrCollectDetlJson
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                }
                #endregion Employer Or Deductor Or Collector Details

                #region Tax Deduction and Collection Account Number Details
                /// <summary>
                /// The amounts and identifiers that have a ShouldSerialize method are omitted from
                /// the output when they are zero, null or empty. On reading, a missing key leaves
                /// the property at 0 or null, so a zero value makes the same round trip.
                /// </summary>
                public class TaxDeductCreditDtlsJson 
                {
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json matches this method to TaxDeductedOwnHands by name, so
                    /// renaming either one alone silently stops the omission. For example, 0 makes
                    /// it return false and the key is left out, while 1500 makes it return true and
                    /// the key is written.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (TaxDeductedOwnHands == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so this class writes it
                    /// even when it is zero, unlike its neighbours.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS == 0)
                            return false;
                        else
                            return true;
                    }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        // IsNullOrEmpty treats null and "" alike, but a string of spaces still
                        // counts as present and is written.
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                            return false;
                        else
                            return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    /// <summary>
                    /// This follows the same rule as the PAN above: a null or empty Aadhaar value
                    /// is left out rather than written as an empty string.
                    /// </summary>
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion Tax Deduction and Collection Account Number Details

                /// <summary>
                /// PinCode and ZipCode can each be left out, so an address can carry either one,
                /// both or neither. AddrDetail, CityOrTownOrDistrict and StateCode are written
                /// whatever their value.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A PinCode of 0 is treated as absent and dropped, so 0 can never be sent as
                    /// an actual code.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// This class adds CountryCode to the fields of AddressDetailJson and uses the same
                /// omission rules. CountryCode has no guard, so it is written even when it is null.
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
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

                #region Speculative Section
                /// <summary>
                /// The shape is identical to SpecifiedIncJSon; the two are separate types so that
                /// they serialize as distinct objects.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    /// <summary>
                    /// The amount after set-off is stored as given and is not computed from the two
                    /// fields above.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                #endregion Speculative Section

                #region Specified Section
                /// <summary>
                /// This class has the same three fields as SpeculativeIncJSon, and nothing here
                /// links these values to that class.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                #endregion Specified Section
            }
        }
    }
}
