// Nested classes that ITR2_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        partial class ITRJson
        {
            // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// PassThroghIncome and TotalIncomeChargeableUnHP are always written, 0 included,
                /// even when PropertyDetails is null and left out.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// Every PropertyDetailsJson entry always writes HPSNo, PropertyOwner,
                /// PropCoOwnedFlg, AsseseeShareProperty and ifLetOut. The null-ignored members are
                /// the address, PropertyOwnerOther, the co-owner and tenant lists, and Rentdetails.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// AsseseeShareProperty has no zero check, so 0 is written, unlike a co-owner's
                    /// PercentShareProperty.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner are each left out when null or empty, so
                        /// a co-owner can be written with neither one.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// PercentShareProperty is a double compared exactly with 0. Only a true
                        /// zero is left out; a tiny value such as 0.0001 is still written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            // A co-owner with a 0 share is written without the
                            // PercentShareProperty key at all, not with a value of 0.
                            if (PercentShareProperty == 0) return false; else return true;
                        }
                    }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// PANofTenant, AadhaarofTenant and PANTANofTenant are each dropped when
                        /// null or empty. NameofTenant and TenantSNo are always written.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) return false; else return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true;
                        }
                    }
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// RentNotRealized, LocalTaxes, IntOnBorwCap and ArrearsUnrealizedRentRcvd
                        /// are left out when they are 0. The other long fields in RentdetailsJson
                        /// are always written, zero included.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0) return true; else return false;
                        }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) return true; else return false;
                        }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// IntOnBorwCap is left out when it is 0, while Section24B is left out only
                        /// when it is null. A Section24B object can therefore appear even when this
                        /// key is absent.
                        /// </summary>
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0) return true; else return false;
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) return true; else return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Section24BJSon is declared at ITRJson level rather than inside ScheduleHPJson.
            /// RentdetailsJson.Section24B refers to this type.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }

                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// DateofLoan is a string and is dropped when null or empty. The other loan
                    /// fields are always written.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }
            partial class ScheduleSJson
            {
                // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// A null list is dropped, while an empty list is written as []. Each detail
                    /// entry omits SalOthNatOfInc when it is null or empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is left out when it is null or empty. SalNatureDesc and
                        /// SalOthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                partial class SalariesJson
                {
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This is the same omission rule as in NatureOfSalaryJson. Each parent
                            /// has its own OthersIncDtlsJson type, so a change to one copy does not
                            /// carry over to the others.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This is the third copy of the same rule. Keep the three nested
                            /// OthersIncDtlsJson types in step when editing.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// An empty or null OthNatOfInc is left out of the JSON rather than
                            /// written as "". NatureDesc and OthAmount have no such check and are
                            /// always written, even when null or zero.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
            }
        }
    }
}
