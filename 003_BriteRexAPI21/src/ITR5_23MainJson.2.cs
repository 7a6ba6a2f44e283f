/*
 * Describes one schedule of the return as Json.NET data classes: ScheduleHPJson holds a list of
 * PropertyDetailsJson entries plus two totals, and each entry nests an address, co-owner and
 * tenant lists, and a RentdetailsJson block of amounts. Nothing here computes a value; callers
 * fill every amount and flag, and the classes only shape the JSON. Output is trimmed two ways:
 * members marked NullValueHandling.Ignore are left out when null, and ShouldSerialize methods,
 * which Json.NET finds by the name ShouldSerialize plus the property name, drop zero numbers and
 * null or empty strings. Members with neither rule are always written, so an unset long appears as
 * 0.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                /// <summary>
                /// Root of this schedule; with the default contract resolver the JSON keys are the
                /// property names exactly as spelled here, so renaming any property,
                /// PassThroghIncome included, changes the emitted key.
                /// </summary>
                public class ScheduleHPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    /// <summary>
                    /// Both totals are plain longs with no ShouldSerialize method, so they are
                    /// written even when 0; they are not summed from PropertyDetails here, so
                    /// keeping them in step with the entries is up to the caller.
                    /// </summary>
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }

                    /// <summary>
                    /// One property entry; HPSNo is an ordinal supplied by the caller and is not
                    /// checked here for duplicates, gaps or order.
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        public long HPSNo { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// A double with no serialization rule, so 0 is written as 0, and no range
                        /// is enforced on it here.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        /// <summary>
                        /// Flag strings such as this one and PropCoOwnedFlg are written as given,
                        /// null included under default settings; nothing here ties CoOwners or
                        /// TenantDetails to these flags, so either list can be present whatever a
                        /// flag holds.
                        /// </summary>
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Returns false for 0 so Json.NET leaves PinCode out; with PinCode 0
                            /// and ZipCode set, only a ZipCode key is emitted, and with PinCode set
                            /// and ZipCode empty, only PinCode is.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (
                                    this.PinCode == 0
                                    )
                                    return false;
                                else
                                    return true;
                            }
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// IsNullOrEmpty makes both null and "" suppress the key, while a
                            /// whitespace-only string such as " " is still written.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(this.ZipCode)
                                    )
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// Each co-owner identifier is dropped when null or empty,
                            /// independently of the other, so an entry may carry either, both or
                            /// neither; no check here requires one of them.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (string.IsNullOrEmpty(this.PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            public string Aadhaar_CoOwner { get; set; }
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            public float PercentShareProperty { get; set; }
                            /// <summary>
                            /// A float compared with 0: 0 and -0 both suppress the key, while any
                            /// nonzero share, however small (0.01, say), is written. It is a float
                            /// while the owner's own share above is a double, so the two are held
                            /// at different precisions.
                            /// </summary>
                            public bool ShouldSerializePercentShareProperty()
                            {
                                if (this.PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }
                            /// <summary>
                            /// Same empty-string rule as for co-owners; the three tenant
                            /// identifiers are checked separately, so any combination of them may
                            /// appear in the output.
                            /// </summary>
                            public bool ShouldSerializePANofTenant()
                            {
                                if (string.IsNullOrEmpty(this.PANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            public string AadhaarofTenant { get; set; }
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (string.IsNullOrEmpty(this.AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            public string PANTANofTenant { get; set; }
                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (string.IsNullOrEmpty(this.PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Amounts for one let-out entry; each is a separate long set by the
                        /// caller, so derived lines such as BalanceALV, TotalDeduct and IncomeOfHP
                        /// are not recomputed from the others here.
                        /// </summary>
                        public class RentdetailsJson
                        {
                            public long AnnualLetableValue { get; set; }
                            public long RentNotRealized { get; set; }
                            public long LocalTaxes { get; set; }
                            public long TotalUnrealizedAndTax { get; set; }
                            public long BalanceALV { get; set; }
                            public long AnnualOfPropOwned { get; set; }
                            public long ThirtyPercentOfBalance { get; set; }
                            public long IntOnBorwCap { get; set; }
                            public long TotalDeduct { get; set; }
                            public long ArrearsUnrealizedRentRcvd { get; set; }
                            /// <summary>
                            /// The only rent line suppressed at 0; every other amount in this class
                            /// is always written, zeros included.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                            {
                                if (this.ArrearsUnrealizedRentRcvd == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public long IncomeOfHP { get; set; }
                        }
                    }
                }
            }
        }
    }
}
