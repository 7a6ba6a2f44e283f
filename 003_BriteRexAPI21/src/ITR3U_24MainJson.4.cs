/*
 * Declares nested classes that Newtonsoft.Json maps to and from the nested objects of one JSON
 * document: each class is one object and each property is one key. The C# nesting mirrors the JSON
 * nesting, so a caller builds an object graph of these instances and lists, then serializes the
 * root. Output keys are trimmed in two ways. JsonProperty with NullValueHandling.Ignore drops a
 * reference-typed member that is null. ShouldSerializeX methods, which Newtonsoft finds by name,
 * drop zero numbers or null/empty strings. These rules affect writing only; on reading, an absent
 * key leaves the property at its default, and members with no rule follow the serializer settings
 * in use.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_OIJSon
            {
                /// <summary>
                /// Wraps a single AmtUs43B object. AmtDisall43BJson uses the same JSON key, so the
                /// two wrappers differ only in which inner class they hold.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {
                    /// <summary>
                    /// No per-property null rule, so whether a null AmtUs43B is written as null or
                    /// left out depends on the serializer settings.
                    /// </summary>
                    public ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson AmtUs43B { get; set; }
                    /// <summary>
                    /// Ten Int64 amounts with no ShouldSerialize methods, so this class filters
                    /// none of its zero values; each field is emitted as set.
                    /// </summary>
                    public class AmtUs43BNowAllJson
                    {
                        public Int64 TaxDutyCesAmt { get; set; }
                        public Int64 ContToEmpPFSFGF { get; set; }
                        public Int64 EmpBonusComm { get; set; }
                        public Int64 IntPayaleToFI { get; set; }
                        public Int64 IntPayaleToFISchBank { get; set; }
                        public Int64 LeaveEncashPayable { get; set; }
                        public Int64 RailwayAssetsPayable { get; set; }
                        public Int64 MSEPayable { get; set; }
                        /// <summary>
                        /// The total is stored, not computed. Nothing here adds up the other
                        /// fields, so the caller keeps it consistent, e.g. 1000 and 500 in two
                        /// payables with TotAmtUs43b set to 1500.
                        /// </summary>
                        public Int64 TotAmtUs43b { get; set; }
                        /// <summary>
                        /// The explicit 0 matches the Int64 default, so a new instance emits 0 for
                        /// this key until it is assigned.
                        /// </summary>
                        public Int64 SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }

                /// <summary>
                /// Same ten field names as AmtUs43BNowAllJson, but SumPayaleLoanBrToFinComp is
                /// declared right after IntPayaleToFI. The two classes can therefore emit their
                /// keys in a different sequence.
                /// </summary>
                public class AmtDisall43BJson
                {
                    public ITRJSon.PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson AmtUs43B { get; set; }
                    public class AmtUs43BJson
                    {
                        public Int64 TaxDutyCesAmt { get; set; }
                        public Int64 ContToEmpPFSFGF { get; set; }
                        public Int64 EmpBonusComm { get; set; }
                        public Int64 IntPayaleToFI { get; set; }
                        public Int64 SumPayaleLoanBrToFinComp { get; set; }
                        public Int64 IntPayaleToFISchBank { get; set; }
                        public Int64 LeaveEncashPayable { get; set; }
                        public Int64 RailwayAssetsPayable { get; set; }
                        public Int64 MSEPayable { get; set; }
                        /// <summary>
                        /// This total is again a plain stored field that the caller must set to
                        /// agree with the amounts above.
                        /// </summary>
                        public Int64 TotAmtUs43b { get; set; }
                    }
                }

                /// <summary>
                /// Holds only a reference to the shared ExciseCustomsVATJson type; the keys inside
                /// it come from that type.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// Groups quantity rows under two optional keys. Either key, both or neither may
            /// appear, because each is dropped when null.
            /// </summary>
            public class PARTA_QDJSon
            {
                /// <summary>
                /// Leaving TradingConcern null removes its key entirely, so a caller with only
                /// manufacturing data sets just ManfactrConcern.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.PARTA_QDJSon.TradingconcernJSon TradingConcern { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.PARTA_QDJSon.ManfactrconcernJSon ManfactrConcern { get; set; }

                /// <summary>
                /// Trading data is a flat list of rows of the shared QuantitDetJson shape.
                /// </summary>
                public class TradingconcernJSon
                {
                    /// <summary>
                    /// A null list follows the serializer's null setting, while an empty list is
                    /// written as [].
                    /// </summary>
                    public List<ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson> QuantitDet { get; set; }
                }

                /// <summary>
                /// Manufacturing data splits rows into two lists that use the same row class as
                /// trading. Fields a row leaves at 0 are then dropped by the four conditional
                /// methods in QuantitDetJson.
                /// </summary>
                public class ManfactrconcernJSon
                {
                    public ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrconcernJSon.RawmaterialJSon RawMaterial { get; set; }
                    public ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.ManfactrconcernJSon.FinishrbyprodJSon FinishrByProd { get; set; }
                    public class RawmaterialJSon
                    {
                        public List<ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson> QuantitDet { get; set; }
                    }

                    public class FinishrbyprodJSon
                    {
                        public List<ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson> QuantitDet { get; set; }
                    }
                }

                /// <summary>
                /// One item row. OpeningStock, PurchaseQty, SaleQty, ClgStock and AnyShortExces
                /// have no condition and are written even at 0. The four fields paired with
                /// ShouldSerialize methods appear only when non-zero.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public Int64 OpeningStock { get; set; }
                    public Int64 PurchaseQty { get; set; }
                    public Int64 PrevYrConsum { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this method before writing PrevYrConsum, and returning
                    /// false omits the key. For example, 0 is omitted and 250 is written as
                    /// "PrevYrConsum": 250. A negative value is non-zero and is also written.
                    /// </summary>
                    public Boolean ShouldSerializePrevYrConsum()
                    {
                        if (this.PrevYrConsum != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule as PrevYrConsum: exactly 0 drops the key, and any other value,
                    /// negative included, is written.
                    /// </summary>
                    public Int64 PrevyrManfact { get; set; }
                    public Boolean ShouldSerializePrevyrManfact()
                    {
                        if (this.PrevyrManfact != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 SaleQty { get; set; }
                    public Int64 ClgStock { get; set; }
                    /// <summary>
                    /// The lower-case first letter carries into the JSON key, because no
                    /// JsonProperty name overrides the property name.
                    /// </summary>
                    public Int64 yldFinisProd { get; set; }
                    /// <summary>
                    /// The method name must match the property name exactly, lower-case y included.
                    /// Otherwise Newtonsoft does not pair them and yldFinisProd is written whatever
                    /// its value.
                    /// </summary>
                    public Boolean ShouldSerializeyldFinisProd()
                    {
                        if (this.yldFinisProd != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentYld is Int64, so only whole numbers fit. A caller with a fractional
                    /// figure must convert it before assigning.
                    /// </summary>
                    public Int64 PercentYld { get; set; }
                    /// <summary>
                    /// A yield of 0 is treated as absent and omitted, so a real zero yield cannot
                    /// be written through this class.
                    /// </summary>
                    public Boolean ShouldSerializePercentYld()
                    {
                        if (this.PercentYld != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 AnyShortExces { get; set; }
                }
            }

            /// <summary>
            /// A list of employer entries plus summary amounts. The summary fields are plain
            /// setters that nothing here derives from the list, so the caller keeps them in line
            /// with the entries.
            /// </summary>
            public class ScheduleSJson
            {
                /// <summary>
                /// A null Salaries list drops the key, while an empty list still writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleSJson.SalariesJson> Salaries { get; set; }
                public Int64 TotalGrossSalary { get; set; }
                public Int64 AllwncExtentExemptUs10 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.ScheduleSJson.AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public Int64 NetSalary { get; set; }
                /// <summary>
                /// Plain Int64 amounts like these carry no condition here and appear in the output
                /// even when 0.
                /// </summary>
                public Int64 Increliefus89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 DeductionUS16 { get; set; }
                public Int64 DeductionUnderSection16ia { get; set; }
                public Int64 EntertainmntalwncUs16ii { get; set; }
                public Int64 ProfessionalTaxUs16iii { get; set; }
                public Int64 TotIncUnderHeadSalaries { get; set; }
                /// <summary>
                /// One employer entry. NameOfEmployer and NatureOfEmployment have no condition. The
                /// TAN, the address and the nested salary object are each omitted when absent.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Both null and "" return false and omit the key. A whitespace-only string
                    /// such as " " is not empty, so it is written.
                    /// </summary>
                    public Boolean ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(this.TANofEmployer))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Uses the shared AddressDetailJson type, and a null value drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.AddressDetailJson AddressDetail { get; set; }

                    /// <summary>
                    /// Leaving Salarys null removes the whole amount breakdown for this employer
                    /// from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.ScheduleSJson.SalariesJson.SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// Amount breakdown for one employer. Several amounts are paired with an
                    /// optional object that lists their components, and each such object is dropped
                    /// when null.
                    /// </summary>
                    public class SalarysJson
                    {
                        public Int64 GrossSalary { get; set; }
                        /// <summary>
                        /// GrossSalary and Salary are independent stored values; nothing here
                        /// relates one to the other.
                        /// </summary>
                        public Int64 Salary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.ScheduleSJson.SalariesJson.NatureOfSalaryJson NatureOfSalary { get; set; }
                        public Int64 ValueOfPerquisites { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public Int64 ProfitsinLieuOfSalary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        /// <summary>
                        /// IncomeNotified89A and the two amounts after the list are always written.
                        /// Only the IncomeNotified89AType list can drop out, when it is null.
                        /// </summary>
                        public Int64 IncomeNotified89A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ITRJSon.IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public Int64 IncomeNotifiedOther89A { get; set; }
                        public Int64 IncomeNotifiedPrYr89A { get; set; }
                    }

                    /// <summary>
                    /// The three Nature*Json classes share one shape: an optional OthersIncDtls
                    /// list whose rows have NatureDesc, OthNatOfInc and OthAmount. Each row class
                    /// is a distinct type, so rows cannot be moved between the lists without
                    /// copying them.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ITRJSon.ScheduleSJson.SalariesJson.NatureOfSalaryJson.NatureOfSalaryDtlsTypeJson> OthersIncDtls { get; set; }
                        public class NatureOfSalaryDtlsTypeJson
                        {
                            /// <summary>
                            /// NatureDesc has no condition and is written for every row.
                            /// </summary>
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is written only when non-empty. NatureDesc and OthAmount
                            /// always appear, so a row whose OthAmount is 0 is still emitted.
                            /// </summary>
                            public Boolean ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// Same JSON shape and key names as NatureOfSalaryJson, but the row type here
                    /// is OthersIncDtlsJson.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ITRJSon.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same null-or-empty test as the salary rows: only a non-empty
                            /// OthNatOfInc is written.
                            /// </summary>
                            public Boolean ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// A third class with the same key layout, holding its own row type for the
                    /// profit amounts.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ITRJSon.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.NatureOfProfitInLieuOfSalaryTypeJson> OthersIncDtls { get; set; }
                        public class NatureOfProfitInLieuOfSalaryTypeJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Null or "" omits OthNatOfInc, and the other two fields of the row
                            /// are still written.
                            /// </summary>
                            public Boolean ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Rows here use Sal-prefixed keys, so they do not share key names with the
                /// OthersIncDtls rows above.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITRJSon.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsTypeJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsTypeJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// A null or empty SalOthNatOfInc is omitted, while SalNatureDesc and
                        /// SalOthAmount are always written.
                        /// </summary>
                        public Boolean ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public Int64 SalOthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// A list of property entries plus two stored amounts. TotalIncomeChargeableUnHP is not
            /// computed from the list here, so the caller sets it.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleHPJson.PropertyDetailsJson> PropertyDetails { get; set; }
                public Int64 PassThroghIncome { get; set; }
                public Int64 TotalIncomeChargeableUnHP { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is a caller-set number; nothing here checks that it is unique or in
                    /// sequence across the list.
                    /// </summary>
                    public Int64 HPSNo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// Both rules apply to PropertyOwnerOther, and the ShouldSerialize method
                    /// already returns false for null. In effect, null or "" is omitted and any
                    /// other text is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public Boolean ShouldSerializePropertyOwnerOther()
                    {
                        if (string.IsNullOrEmpty(this.PropertyOwnerOther))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The flag is a string, not a bool, so whatever text the caller sets is
                    /// written verbatim.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// The double share has no condition and is written even at 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    /// <summary>
                    /// CoOwners and TenantDetails are each dropped when null, and an empty list
                    /// still writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITRJSon.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// ifLetOut is written as set; its lower-case name carries into the key.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITRJSon.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// Leaving Rentdetails null removes the whole rent block for this property.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// A co-owner row. The serial number and name are always written; PAN, Aadhaar
                    /// and share each depend on their own test.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public Int64 CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// An empty or null PAN omits the key, so a row can carry an Aadhaar value
                        /// alone.
                        /// </summary>
                        public Boolean ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Checked independently of the PAN, so a row may carry both identifiers,
                        /// one, or neither.
                        /// </summary>
                        public Boolean ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// This is an exact double comparison. Only 0.0 (and -0.0, which equals it)
                        /// is omitted; a tiny value such as 0.0001 is non-zero and is written.
                        /// </summary>
                        public Boolean ShouldSerializePercentShareProperty()
                        {
                            if (this.PercentShareProperty == 0)
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// A tenant row. TenantSNo is int rather than Int64, but both serialize as
                    /// plain JSON numbers.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// The three identity strings are tested independently. A tenant with none
                        /// of them set writes only TenantSNo and NameofTenant.
                        /// </summary>
                        public Boolean ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public Boolean ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public Boolean ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Rent figures stored as given. Derived-looking fields such as BalanceALV,
                    /// ThirtyPercentOfBalance, TotalDeduct and IncomeOfHP are not calculated here,
                    /// so the caller fills them.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public Int64 AnnualLetableValue { get; set; }
                        public Int64 RentNotRealized { get; set; }
                        /// <summary>
                        /// RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd drop out at 0,
                        /// but TotalUnrealizedAndTax has no condition. A zero total can therefore
                        /// appear without its parts.
                        /// </summary>
                        public Boolean ShouldSerializeRentNotRealized()
                        {
                            if (this.RentNotRealized != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 LocalTaxes { get; set; }
                        public Boolean ShouldSerializeLocalTaxes()
                        {
                            if (this.LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 TotalUnrealizedAndTax { get; set; }
                        public Int64 BalanceALV { get; set; }
                        public Int64 AnnualOfPropOwned { get; set; }
                        public Int64 ThirtyPercentOfBalance { get; set; }
                        public Int64 IntOnBorwCap { get; set; }
                        public Int64 TotalDeduct { get; set; }
                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        public Boolean ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (this.ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 IncomeOfHP { get; set; }
                    }
                }
            }

            public partial class Itr3scheduleBPJSon
            {
                /// <summary>
                /// Unlike SpecBusinessInc, SpecifiedBusinessInc and BusSetoffCurrYr, this member is
                /// dropped when null. Null handling for those three follows the serializer
                /// settings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public ITRJSon.Itr3scheduleBPJSon.SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public ITRJSon.Itr3scheduleBPJSon.SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                public Int64 IncChrgUnHdProftGain { get; set; }
                public ITRJSon.Itr3scheduleBPJSon.BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                public partial class BusinessincoththanspecJSon
                {
                    /// <summary>
                    /// A long run of Int64 figures and nested objects in declaration order.
                    /// Subtotals such as TotExpDebPL, TotAfterAddToPLDeprOthSpecInc and
                    /// TotDeductionAmts are stored rather than summed, so the caller keeps them
                    /// consistent with their parts.
                    /// </summary>
                    public Int64 ProfBfrTaxPL { get; set; }
                    public Int64 NetPLFromSpecBus { get; set; }
                    public Int64 NetPLFromSpecifiedBus { get; set; }
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
                    public Int64 PLUs44sChapXIIG { get; set; }
                    /// <summary>
                    /// The nested objects in this class have no null rule, unlike
                    /// ExpDebToPLOthHeadDtls below.
                    /// </summary>
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
                    public Int64 TotalProfitFrmActCvrd { get; set; }
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon IncCredPL { get; set; }
                    public Int64 BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// Uses SchBpHeadsIncTypeExpenseJSon, and a null value drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.SchBpHeadsIncTypeExpenseJSon ExpDebToPLOthHeadDtls { get; set; }
                    public Int64 ExpDebToPLExemptInc { get; set; }
                    public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public Int64 TotExpDebPL { get; set; }
                    public Int64 AdjustedPLOthThanSpecBus { get; set; }
                    public Int64 DepreciationDebPLCosAct { get; set; }
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                    public Int64 AmtDebPLDisallowUs36 { get; set; }
                    public Int64 AmtDebPLDisallowUs37 { get; set; }
                    public Int64 AmtDebPLDisallowUs40 { get; set; }
                    public Int64 AmtDebPLDisallowUs40A { get; set; }
                    /// <summary>
                    /// A single stored amount. Nothing here ties it to the 43B breakdown classes
                    /// declared earlier in this file.
                    /// </summary>
                    public Int64 AmtDebPLDisallowUs43B { get; set; }
                    public Int64 InterestDisAllowUs23SMEAct { get; set; }
                    public Int64 DeemIncUs41 { get; set; }
                    /// <summary>
                    /// DeemIncUs41 and DeemIncUs3380HHD80IA have no ShouldSerialize method, so they
                    /// are written even at 0.
                    /// </summary>
                    public Int64 DeemIncUs3380HHD80IA { get; set; }
                    public Int64 DeemIncUs32AD { get; set; }

                    /// <summary>
                    /// Nine fields, DeemIncUs32AD through DeemIncUs80IA, each have a non-zero test
                    /// like this one. A value of 0 omits the key, and something like 1200 writes
                    /// it.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD()
                    {
                        if (this.DeemIncUs32AD != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same non-zero rule: 0 omits DeemIncUs33AB from the output.
                    /// </summary>
                    public Int64 DeemIncUs33AB { get; set; }

                    public bool ShouldSerializeDeemIncUs33AB()
                    {
                        if (this.DeemIncUs33AB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule; a negative value is non-zero and is still written.
                    /// </summary>
                    public Int64 DeemIncUs33ABA { get; set; }

                    public bool ShouldSerializeDeemIncUs33ABA()
                    {
                        if (this.DeemIncUs33ABA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Omitted only when exactly 0.
                    /// </summary>
                    public Int64 DeemIncUs35ABA { get; set; }

                    public bool ShouldSerializeDeemIncUs35ABA()
                    {
                        if (this.DeemIncUs35ABA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Omitted only when exactly 0.
                    /// </summary>
                    public Int64 DeemIncUs35ABB { get; set; }

                    public bool ShouldSerializeDeemIncUs35ABB()
                    {
                        if (this.DeemIncUs35ABB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule for DeemIncUs40A3A.
                    /// </summary>
                    public Int64 DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A()
                    {
                        if (this.DeemIncUs40A3A != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule for DeemIncUs72A.
                    /// </summary>
                    public Int64 DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A()
                    {
                        if (this.DeemIncUs72A != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Same rule for DeemIncUs80HHD; DeemIncUs3380HHD80IA above is separate and
                    /// unconditional.
                    /// </summary>
                    public Int64 DeemIncUs80HHD { get; set; }

                    public bool ShouldSerializeDeemIncUs80HHD()
                    {
                        if (this.DeemIncUs80HHD != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The last field in this class with a ShouldSerialize method; the fields after
                    /// it are written unconditionally.
                    /// </summary>
                    public Int64 DeemIncUs80IA { get; set; }

                    public bool ShouldSerializeDeemIncUs80IA()
                    {
                        if (this.DeemIncUs80IA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike the nine conditional fields above, DeemIncUs43CA has no
                    /// ShouldSerialize method and is always written.
                    /// </summary>
                    public Int64 DeemIncUs43CA { get; set; }
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    /// <summary>
                    /// These AnyOthIncNotIncl* amounts are independent stored values; nothing here
                    /// adds them into AnyOthIncNotInclInExpDisallowPL.
                    /// </summary>
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 AnyOthIncNotInclInSalary { get; set; }
                    public Int64 AnyOthIncNotInclInBonus { get; set; }
                    public Int64 AnyOthIncNotInclInCommission { get; set; }
                    public Int64 AnyOthIncNotInclInInterest { get; set; }
                    public Int64 AnyOthIncNotInclInOthers { get; set; }
                    public Int64 IncProfDecLossAccICDSAdj { get; set; }
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// The deduction amounts from here through DecProfIncLossAccICDSAdj feed
                    /// nothing in this class; TotDeductionAmts is set separately.
                    /// </summary>
                    public Int64 DeductUs32_1_iii { get; set; }
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// An object-typed member with no null rule, so a null DeemedProfitBusUs
                    /// follows the serializer settings.
                    /// </summary>
                    public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// The rule-numbered amounts are plain values with no condition, written even
                    /// at 0.
                    /// </summary>
                    public Int64 ChrgblIncUndrRule7 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule8 { get; set; }

                    public Int64 IncomeOtherThanRule { get; set; }
                    public Int64 BalIncDeemedFrmAgri { get; set; }
                    /// <summary>
                    /// Amounts credited under other heads, all plain Int64 with no conditions.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon
                    {
                        public Int64 Salary { get; set; }
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                        public Int64 Dividend { get; set; }
                        public Int64 OtherThanDividend { get; set; }
                        public Int64 Us115BBF { get; set; }
                        public Int64 Us115BBG { get; set; }

                        /// <summary>
                        /// A C# identifier cannot start with a digit, so the property is named
                        /// Us115BBH and mapped to the key "115BBH". For example, Us115BBH = 500 is
                        /// written as "115BBH": 500. Us115BBF and Us115BBG have no mapping and keep
                        /// their property names as keys.
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public Int64 Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Seven stored amounts with no conditions, each written even when 0.
                    /// </summary>
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public Int64 ProfitLossUs44AD { get; set; }
                        public Int64 ProfitLossUs44ADA { get; set; }
                        public Int64 ProfitLossUs44AE { get; set; }
                        public Int64 ProfitLossUs44B { get; set; }
                        public Int64 ProfitLossUs44BB { get; set; }
                        public Int64 ProfitLossUs44BBA { get; set; }
                        public Int64 ProfitLossUs44DA { get; set; }
                    }

                    /// <summary>
                    /// Five stored amounts; TotalProfitFrmActCvrd in the enclosing class is not
                    /// computed from them here.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
                        public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
                        public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    public partial class IncCredPLJSon
                    {
                        /// <summary>
                        /// FirmShareInc and AOPBOISharInc are unconditional amounts.
                        /// </summary>
                        public Int64 FirmShareInc { get; set; }
                        public Int64 AOPBOISharInc { get; set; }

                        /// <summary>
                        /// A single object, not a list, so it holds one name and amount pair; a
                        /// null value drops the key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon.OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public Int64 OthExempInc { get; set; }
                        /// <summary>
                        /// TotExempIncPL is stored, not summed from the amounts above.
                        /// </summary>
                        public Int64 TotExempIncPL { get; set; }

                        public partial class OtherExmptIncDtlJson
                        {
                            /// <summary>
                            /// The name has no empty-string test, so a null name follows the
                            /// serializer's null setting and "" is written as an empty string.
                            /// </summary>
                            public string OperatingDividendName { get; set; }
                            public Int64 OperatingDividendAmt { get; set; }
                        }
                    }
                }
            }
        }
    }
}
