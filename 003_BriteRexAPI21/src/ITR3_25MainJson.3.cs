/*
 * Defines a Newtonsoft.Json object model for nested return schedules: quantity details for a
 * concern, salary details, house property details with loan interest, and business profit and loss
 * adjustments. A caller fills these objects and serializes them, or deserializes JSON into them;
 * the classes themselves hold values only and compute no totals. Two output rules recur
 * throughout. A reference property marked with NullValueHandling.Ignore is left out of the JSON
 * when it is null. A ShouldSerializeX method drops property X when it is zero or an empty string.
 * No class shares state with another, and no call order is needed beyond setting properties before
 * serializing.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class PARTA_QDJSon
            {
                /// <summary>
                /// A null ManfactrConcern produces no key in the output. It does not produce
                /// "ManfactrConcern": null, so whatever reads the JSON must accept the key being
                /// absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                /// <summary>
                /// Holds a single list of quantity rows. QuantitDet has no NullValueHandling
                /// attribute, so with default serializer settings a null list is written as JSON
                /// null rather than omitted.
                /// </summary>
                public class TradingconcernJSon
                {
                    public List<QuantitDetJson> QuantitDet { get; set; }

                }
                /// <summary>
                /// Splits the quantity rows into two groups, each wrapping its own list of the
                /// shared QuantitDetJson row type. Both group properties are written even when
                /// null, because neither has an ignore attribute.
                /// </summary>
                public class ManfactrconcernJSon
                {
                    public RawmaterialJSon RawMaterial { get; set; }

                    public FinishrbyprodJSon FinishrByProd { get; set; }
                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }
                /// <summary>
                /// A single quantity row. All quantities are long, so they hold whole units only;
                /// any fractional amount has to be rounded before it is assigned. Four of the
                /// properties are optional in the output and the rest are always written.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                    /// property name, and calls it during serialization; returning false leaves the
                    /// property out. Only exactly zero is suppressed, so a negative value is still
                    /// written. For example, PrevYrConsum = 0 gives no key, while PrevYrConsum = -5
                    /// gives "PrevYrConsum": -5.
                    /// </summary>
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (this.PrevYrConsum == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long PrevyrManfact { get; set; }
                    /// <summary>
                    /// Follows the same rule as PrevYrConsum: a zero PrevyrManfact is omitted and
                    /// any other value is written. If this method is renamed without renaming the
                    /// property to match, the serializer stops calling it and zero is written
                    /// again.
                    /// </summary>
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (this.PrevyrManfact == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// SaleQty has no ShouldSerialize method, so it is always emitted. A row with
                    /// SaleQty = 0 and PrevYrConsum = 0 serializes with "SaleQty": 0 but with no
                    /// PrevYrConsum key.
                    /// </summary>
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// The method name keeps the lower-case "yld" of the property name. The
                    /// serializer matches the method to the property by that exact name, so both
                    /// must be changed together.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (this.yldFinisProd == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long PercentYld { get; set; }
                    /// <summary>
                    /// PercentYld is a long, so a yield such as 12.5 cannot be stored and must be
                    /// set as a whole number. A value of zero is omitted from the output.
                    /// </summary>
                    public bool ShouldSerializePercentYld()
                    {
                        if (this.PercentYld == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// AnyShortExces is always written, zero included. Because it is a signed long
                    /// it can carry a negative value.
                    /// </summary>
                    public long AnyShortExces { get; set; }
                }
            }
            /// <summary>
            /// Salary schedule: a list of per-employer entries, followed by headline amounts. The
            /// totals here are plain properties that the caller sets. Nothing in this class checks
            /// that, for example, TotalGrossSalary equals the sum of the employers' GrossSalary
            /// values.
            /// </summary>
            public class ScheduleSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                /// <summary>
                /// All long amounts in this class that have neither a ShouldSerialize method nor a
                /// nullable type are always written, so a zero appears in the output as 0.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section10_13AJSon Section10_13A { get; set; }
                public long NetSalary { get; set; }
                public long Increliefus89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }
                /// <summary>
                /// A single employer entry. The name and nature strings are written even when they
                /// are null or empty. Only the third identifier string is suppressed when blank.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Returns false for both null and "", so an employer with TANofEmployer = ""
                    /// serializes with no TANofEmployer key at all rather than an empty string.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(this.TANofEmployer))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// AddressDetailJson is referenced through the enclosing ITRJSon class. A null
                    /// address is omitted rather than written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// Salary breakdown for a single employer. Each amount has a matching optional
                    /// detail object or list next to it. The three nested detail objects and the
                    /// IncomeNotified89AType list are dropped from the output when null, while
                    /// every long amount is always written.
                    /// </summary>
                    public class SalarysJson
                    {
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public long IncomeNotified89A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                        public long IncomeNotifiedPrYr89A { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of nature/amount rows. The list is omitted when null, but an
                    /// empty list is written as [].
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfSalaryDtlsTypeJson> OthersIncDtls { get; set; }

                        public class NatureOfSalaryDtlsTypeJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is dropped when null or empty, so a row that has only
                            /// NatureDesc and OthAmount serializes with just those two keys.
                            /// NatureDesc itself is always written, even when null.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                {
                                    return false;
                                }
                                return true;

                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same shape as NatureOfSalaryJson: a wrapper object whose only property is an
                    /// optional list named OthersIncDtls.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Uses the same blank-string rule as the salary detail rows: null or
                            /// "" leaves out the OthNatOfInc key.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                {
                                    return false;
                                }
                                return true;

                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Third wrapper with an identical shape. Its list property is also named
                    /// OthersIncDtls, so all three nature groups share the same key in the JSON.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfProfitInLieuOfSalaryTypeJson> OthersIncDtls { get; set; }

                        public class NatureOfProfitInLieuOfSalaryTypeJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// A null or empty OthNatOfInc is omitted. OthAmount is written even
                            /// when it is 0.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                {
                                    return false;
                                }
                                return true;

                            }
                            public long OthAmount { get; set; }

                        }
                    }

                }
                /// <summary>
                /// Wraps the list of exempt allowance rows. The list is omitted when null. The
                /// matching total, AllwncExtentExemptUs10, lives on ScheduleSJson and is not
                /// derived from this list.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsTypeJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsTypeJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Drops SalOthNatOfInc when it is null or "". SalNatureDesc and
                        /// SalOthAmount are written regardless of their values.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.SalOthNatOfInc))
                            {
                                return false;
                            }
                            return true;

                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                public class Section10_13AJSon
                {
                    /// <summary>
                    /// The attribute handles null and the ShouldSerialize method handles both null
                    /// and "". The net effect is that the key appears only when Placeofwork
                    /// contains at least one character. A string of spaces still counts and is
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Placeofwork { get; set; }
                    public bool ShouldSerializePlaceofwork()
                    {
                        if (string.IsNullOrEmpty(this.Placeofwork))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// These six amounts are always written, zero included. Nothing here works out
                    /// EligbleExmpAllwncUs13A from the other five; the caller supplies every value.
                    /// </summary>
                    public long ActlHRARecv { get; set; }
                    public long ActlRentPaid { get; set; }
                    public long DtlsSalUsSec171 { get; set; }
                    public long ActlRentPaid10Per { get; set; }
                    public long Sal40Or50Per { get; set; }
                    public long EligbleExmpAllwncUs13A { get; set; }
                }
            }
            /// <summary>
            /// House property schedule: an optional list of properties followed by two
            /// always-written totals. TotalIncomeChargeableUnHP is not computed from the
            /// per-property IncomeOfHP values here.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is the serial number of a property and is always written, 0 included.
                    /// Nothing enforces that serial numbers are unique or in sequence.
                    /// </summary>
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// A double, unlike the long amounts elsewhere, so a fractional share such as
                    /// 50.5 is kept. It is always written, including 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Co-owner row. Both identifier strings and the percentage share are optional
                    /// in the output, while the serial number and the name are always written.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public long CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// A PAN_CoOwner of null or "" produces no key. Any non-empty value,
                        /// whatever its format, is written as it is.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.PAN_CoOwner))
                            {
                                return false;
                            }
                            return true;

                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Applies the same rule to the other co-owner identifier: the key appears
                        /// only when Aadhaar_CoOwner is non-empty.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
                            {
                                return false;
                            }
                            return true;

                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Compares a double against 0.0 exactly. A share of 0.0, or -0.0 (which
                        /// compares equal to it), is omitted. A tiny value such as 0.0001 is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (this.PercentShareProperty == default(double))
                            {
                                return false;
                            }
                            return true;

                        }
                    }
                    /// <summary>
                    /// Tenant row. TenantSNo is an int, unlike the long serial numbers in other
                    /// rows, and is always written. Each of the three identifier strings is omitted
                    /// when blank.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// A PANofTenant of "" means no PANofTenant key is written. Each identifier
                        /// is checked on its own, so a tenant can carry any combination of the
                        /// three.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANofTenant))
                            {
                                return false;
                            }
                            return true;

                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarofTenant))
                            {
                                return false;
                            }
                            return true;

                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// PANTANofTenant is omitted when null or "", independently of the other
                        /// two identifier properties.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANTANofTenant))
                            {
                                return false;
                            }
                            return true;

                        }
                    }
                    /// <summary>
                    /// Rent figures for a single property. Only RentNotRealized, LocalTaxes and
                    /// ArrearsUnrealizedRentRcvd are dropped when zero. Intermediate results such
                    /// as BalanceALV and ThirtyPercentOfBalance are stored values, not calculated
                    /// here.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// A zero RentNotRealized is omitted. For example, RentNotRealized = 0 with
                        /// LocalTaxes = 1200 writes only the LocalTaxes key of the two.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (this.RentNotRealized == default(long))
                            {
                                return false;
                            }
                            return true;

                        }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (this.LocalTaxes == default(long))
                            {
                                return false;
                            }
                            return true;

                        }
                        /// <summary>
                        /// TotalUnrealizedAndTax is always written, even when the two optional
                        /// amounts it sits beside were both omitted as zero.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// Section24BJSon is declared directly under ITRJSon, and the name resolves
                        /// here through the enclosing class scope. A null value is left out of the
                        /// JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (this.ArrearsUnrealizedRentRcvd == default(long))
                            {
                                return false;
                            }
                            return true;

                        }
                        public long IncomeOfHP { get; set; }
                    }
                }

            }
            /// <summary>
            /// Loan interest detail that RentdetailsJson refers to: an optional list of loans plus
            /// a total. TotalInterestUs24B is set by the caller and is not checked against the sum
            /// of the InterestUs24B values.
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
                    /// <summary>
                    /// The date is kept as a plain string with no format check, and it is omitted
                    /// when null or empty. Every other string in this row is always written.
                    /// </summary>
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(this.DateofLoan))
                        {
                            return false;
                        }
                        return true;

                    }
                    /// <summary>
                    /// Loan amounts are long, so they hold whole amounts only, and they are always
                    /// written, including 0.
                    /// </summary>
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }
            public partial class Itr3scheduleBPJSon
            {
                /// <summary>
                /// Only BusinessIncOthThanSpec carries the ignore attribute. The next three object
                /// properties are written as JSON null under default serializer settings when they
                /// are unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                /// <summary>
                /// IncChrgUnHdProftGain is always written. It is not derived from the nested
                /// objects in this class.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                public partial class BusinessincoththanspecJSon
                {
                    /// <summary>
                    /// The properties below follow an adjustment sequence of starting profit,
                    /// additions, deductions and adjusted results. Every step is a separate stored
                    /// long, and no method here adds them up, so the caller must keep the totals
                    /// consistent.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetPLFromSpecifiedBus { get; set; }

                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }
                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// ExpDebToPLOthHeadDtls is omitted when null. It is the only nested object in
                    /// this class that carries the ignore attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeExpenseJSon ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }

                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    /// <summary>
                    /// DeemIncUs41 and DeemIncUs3380HHD80IA have no ShouldSerialize method, so they
                    /// are always written. The nine DeemInc amounts that follow each drop out when
                    /// they are zero.
                    /// </summary>
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }
                    public long DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// This is the first of nine zero-suppression methods in a row, one for each
                    /// DeemInc amount from DeemIncUs32AD to DeemIncUs80IA. They use the same rule
                    /// as the methods above: exactly 0 returns false and the key is dropped.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD()
                    {
                        if (this.DeemIncUs32AD == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB()
                    {
                        if (this.DeemIncUs33AB == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA()
                    {
                        if (this.DeemIncUs33ABA == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA()
                    {
                        if (this.DeemIncUs35ABA == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB()
                    {
                        if (this.DeemIncUs35ABB == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A()
                    {
                        if (this.DeemIncUs40A3A == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A()
                    {
                        if (this.DeemIncUs72A == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    public long DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD()
                    {
                        if (this.DeemIncUs80HHD == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// Whether DeemIncUs80IA is written does not depend on DeemIncUs3380HHD80IA.
                    /// That earlier property is always written, while this one is dropped when it
                    /// is 0.
                    /// </summary>
                    public long DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA()
                    {
                        if (this.DeemIncUs80IA == default(long))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// From DeemIncUs43CA to the end of this class, every long is always written,
                    /// zero included, because none of them has a ShouldSerialize method.
                    /// </summary>
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long AnyOthIncNotInclInSalary { get; set; }
                    public long AnyOthIncNotInclInBonus { get; set; }
                    public long AnyOthIncNotInclInCommission { get; set; }
                    public long AnyOthIncNotInclInInterest { get; set; }
                    public long AnyOthIncNotInclInOthers { get; set; }
                    public long IncProfDecLossAccICDSAdj { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// This begins the deduction group. TotDeductionAmts is a stored value, not a
                    /// sum calculated from the amounts above it.
                    /// </summary>
                    public long DeductUs32_1_iii { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// DeemedProfitBusUs is always written, as null when it is unset.
                    /// </summary>
                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// The rule-based amounts that follow are independent stored values. Nothing
                    /// here splits NetPLBusOthThanSpec7A7B7C across them or checks that they add up
                    /// to it.
                    /// </summary>
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                    /// <summary>
                    /// Amounts credited to profit and loss that belong to other income heads. All
                    /// of them are always written.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon
                    {
                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long Us115BBF { get; set; }
                        public long Us115BBG { get; set; }
                        /// <summary>
                        /// A C# identifier cannot start with a digit, so this property is mapped to
                        /// the JSON key "115BBH" explicitly. The two properties above have no such
                        /// attribute and keep their "Us" prefix in the output.
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }
                    /// <summary>
                    /// Eight always-written amounts, one per property. No method here totals them.
                    /// </summary>
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long ProfitLossUs44BBC { get; set; }
                    }
                    /// <summary>
                    /// Five always-written amounts. The parent class stores their total separately
                    /// as TotalProfitFrmActCvrd, and that total is not computed from them.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }
                    /// <summary>
                    /// Exempt and share income credited to profit and loss. OtherExmptIncDtl is the
                    /// only part that can be left out, and only when it is null.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempIncPL { get; set; }
                        /// <summary>
                        /// The name and amount of a single item, plus an optional list of further
                        /// name/amount rows. The list is omitted when null, while
                        /// OperatingDividendName is written even when null.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// Name/amount row. Both properties are always written, including a
                            /// null name or an amount of 0.
                            /// </summary>
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }
                }

            }
        }
    }
}
