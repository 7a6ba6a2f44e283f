/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON. The classes are
 * grouped as follows: amount breakdowns under PARTA_OIJSon, item quantity lists under
 * PARTA_QDJSon, salary details in ScheduleSJson, property and loan details in ScheduleHPJson and
 * Section24BJSon, and a long profit breakdown in Itr3scheduleBPJSon. No method in these classes
 * adds up or checks a total, so every Tot-, Balance- or Income- field is written exactly as the
 * caller set it. Output shape is trimmed two ways. [JsonProperty(NullValueHandling.Ignore)] drops
 * null objects, lists and strings, and ShouldSerializeX methods, found by the serializer through
 * their names, drop zero numbers or null/empty strings. Both rules act only when writing: on
 * reading, a missing key leaves an Int64 at 0 and a reference at null, so a field dropped for
 * being zero reads back with the same value.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_OIJSon
            {
                public partial class AmtDisallUs36Json
                {
                    /// <summary>
                    /// Neither amount here has a serialization condition, so both keys are written
                    /// even at zero. TotAmtDisallUs36 is stored as set and is not computed from
                    /// OthDisallowances.
                    /// </summary>
                    public Int64 OthDisallowances { get; set; }
                    public Int64 TotAmtDisallUs36 { get; set; }
                }
                /// <summary>
                /// All ten amounts are plain Int64 values with no ShouldSerialize method, so every
                /// key appears in the output whether zero or not. The total is not derived: with
                /// CapitalNatureExp 500, PersonalExp 300 and the rest 0, TotAmtDisallUs37 stays 0
                /// in the JSON unless the caller sets it to 800.
                /// </summary>
                public class AmtDisallUs37Json
                {
                    public Int64 CapitalNatureExp { get; set; }
                    public Int64 PersonalExp { get; set; }
                    public Int64 BusOrProfessnExp { get; set; }
                    public Int64 PoliticPartyExp { get; set; }
                    /// <summary>
                    /// With default settings each JSON key is the property name as spelled, so
                    /// LawVoilatPenalExp must keep this spelling. A rename changes the written key,
                    /// and input using the old key would then leave the property at 0.
                    /// </summary>
                    public Int64 LawVoilatPenalExp { get; set; }
                    public Int64 OthPenalFineExp { get; set; }
                    public Int64 OffenceExp { get; set; }
                    public Int64 ContigentLiability { get; set; }
                    public Int64 OthAmtNotAllowUs37 { get; set; }
                    public Int64 TotAmtDisallUs37 { get; set; }
                }
                /// <summary>
                /// AmtDisallUs40PyNowAll is a separate stored value beside TotAmtDisallUs40. No
                /// code here links either of them to the itemized NonComp and other amounts.
                /// </summary>
                public class AmtDisallUs40Json
                {
                    public Int64 NonCompChapXVIIBAmt { get; set; }
                    public Int64 NonComp40aiiChapXVIIBAmt { get; set; }
                    public Int64 NonComp40aibChapXVIIBAmt { get; set; }
                    public Int64 NonComp40aiiiChapXVIIBAmt { get; set; }
                    public Int64 TaxAmtOnProfits { get; set; }
                    public Int64 WTAmt { get; set; }
                    /// <summary>
                    /// The key written is RolyatyOrServiceFee exactly as spelled. The same spelling
                    /// must be kept for reading as well as writing.
                    /// </summary>
                    public Int64 RolyatyOrServiceFee { get; set; }
                    public Int64 IntSalBonPartner { get; set; }
                    public Int64 OthDisallow { get; set; }
                    public Int64 TotAmtDisallUs40 { get; set; }
                    public Int64 AmtDisallUs40PyNowAll { get; set; }
                }
                /// <summary>
                /// All six values are always serialized, including zeros. TotAmtDisallUs40A is
                /// whatever the caller stored.
                /// </summary>
                public class AmtDisallUs40AJson
                {
                    public Int64 AmtPaidUs40A2b { get; set; }
                    public Int64 AmtGT20kCash { get; set; }
                    public Int64 ProvPmtGrat { get; set; }
                    public Int64 ContToSetupTrust { get; set; }
                    public Int64 OthDisallow { get; set; }
                    public Int64 TotAmtDisallUs40A { get; set; }
                }
                /// <summary>
                /// This class and AmtDisall43BJson below each wrap one nested AmtUs43B object with
                /// the same ten amount names, but they are distinct types. Moving values between
                /// them means copying field by field. AmtUs43B has no per-property null rule, so
                /// whether a null is written depends on the serializer settings in use.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {
                    public AmtUs43BNowAllJson AmtUs43B { get; set; }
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
                        public Int64 TotAmtUs43b { get; set; }
                        /// <summary>
                        /// The initializer gives 0, which is also the Int64 default. A new object,
                        /// or JSON read without this key, therefore holds 0 here like every other
                        /// field.
                        /// </summary>
                        public Int64 SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }
                /// <summary>
                /// Holds the same field set as AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson, but
                /// under different class names. Code expecting one type cannot take the other.
                /// </summary>
                public class AmtDisall43BJson
                {
                    public AmtUs43BJson AmtUs43B { get; set; }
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
                        public Int64 TotAmtUs43b { get; set; }
                    }
                }
                /// <summary>
                /// Only wraps a reference to ExciseCustomsVATJson. No null rule is given, so a null
                /// follows the serializer settings.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }
            /// <summary>
            /// Both concerns are dropped when null, so the object can carry a trading concern, a
            /// manufacturing concern, both, or neither. With TradingConcern set and ManfactrConcern
            /// null, the result is {"TradingConcern":{...}}, and with both null it is {}.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                public class TradingconcernJSon
                {
                    /// <summary>
                    /// This list has no null rule, so an empty list is written as [] while a null
                    /// follows the serializer settings.
                    /// </summary>
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }
                public class ManfactrconcernJSon
                {
                    /// <summary>
                    /// RawMaterial and FinishrByProd each wrap their own list of the same
                    /// QuantitDetJson type used by TradingConcern. All three lists therefore share
                    /// one set of keys and conditions.
                    /// </summary>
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
                /// One row of quantities. OpeningStock, PurchaseQty, SaleQty, ClgStock and
                /// AnyShortExces are always written, while the four fields with ShouldSerialize
                /// methods appear only when nonzero. All quantities are Int64, so only whole
                /// numbers can be held.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public Int64 OpeningStock { get; set; }
                    public Int64 PurchaseQty { get; set; }
                    public Int64 PrevYrConsum { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the exact
                    /// property name before writing that property, and false omits the key. Here
                    /// any nonzero value, including a negative such as -5, is written, and 0 is
                    /// left out. Renaming PrevYrConsum without renaming this method breaks the
                    /// match, and the field is then always written.
                    /// </summary>
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (PrevYrConsum != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 PrevyrManfact { get; set; }
                    /// <summary>
                    /// The method name repeats the lowercase y of PrevyrManfact, as the name
                    /// convention needs. The rule is the same: written only when nonzero.
                    /// </summary>
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (PrevyrManfact != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 SaleQty { get; set; }
                    public Int64 ClgStock { get; set; }
                    public Int64 yldFinisProd { get; set; }
                    /// <summary>
                    /// The lowercase yldFinisProd spelling is kept in both the property and the
                    /// method so the serializer pairs them. A value of 0 is omitted.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (yldFinisProd != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Because the test is != 0, a real zero and an unset value give the same
                    /// output: the key is absent. Fractions cannot be stored in this Int64.
                    /// </summary>
                    public Int64 PercentYld { get; set; }
                    public bool ShouldSerializePercentYld()
                    {
                        if (PercentYld != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Stored as set and always written. Being a signed Int64 it can hold negative
                    /// values, and nothing here derives it from the stock and quantity fields.
                    /// </summary>
                    public Int64 AnyShortExces { get; set; }
                }
            }
            /// <summary>
            /// Salary section: an optional list of employer entries plus whole-number aggregates.
            /// TotalGrossSalary, NetSalary and TotIncUnderHeadSalaries are not summed from
            /// Salaries, so the caller keeps them consistent.
            /// </summary>
            public class ScheduleSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public Int64 TotalGrossSalary { get; set; }
                public Int64 AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section10_13AJSon Section10_13A { get; set; }
                public Int64 NetSalary { get; set; }
                public Int64 Increliefus89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 DeductionUS16 { get; set; }
                public Int64 DeductionUnderSection16ia { get; set; }
                public Int64 EntertainmntalwncUs16ii { get; set; }
                public Int64 ProfessionalTaxUs16iii { get; set; }
                public Int64 TotIncUnderHeadSalaries { get; set; }
                /// <summary>
                /// One employer entry. AddressDetail and Salarys are dropped when null, and
                /// TANofEmployer is dropped when null or empty. NameOfEmployer and
                /// NatureOfEmployment have no rule, so they are written even when unset unless the
                /// serializer settings say otherwise.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// string.IsNullOrEmpty treats null and "" alike, so both omit the key. A
                    /// single space is neither, so " " is still written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// The four headline amounts and the three IncomeNotified amounts are always
                    /// written. The nature breakdowns and the IncomeNotified89AType list appear
                    /// only when non-null.
                    /// </summary>
                    public class SalarysJson
                    {
                        public Int64 GrossSalary { get; set; }
                        public Int64 Salary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public Int64 ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public Int64 ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public Int64 IncomeNotified89A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public Int64 IncomeNotifiedOther89A { get; set; }
                        public Int64 IncomeNotifiedPrYr89A { get; set; }
                    }
                    /// <summary>
                    /// NatureOfSalaryJson, NatureOfPerquisitesJson and
                    /// NatureOfProfitInLieuOfSalaryJson all hold an OthersIncDtls list of
                    /// NatureDesc, OthNatOfInc and OthAmount. They are separate nested types, so a
                    /// row of one cannot be placed in another's list without copying.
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
                            /// OthNatOfInc appears only when it has text. NatureDesc and OthAmount
                            /// carry no condition and are always written, OthAmount even at 0.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same rule as the salary row: an empty or null OthNatOfInc leaves the
                            /// key out.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfProfitInLieuOfSalaryTypeJson> OthersIncDtls { get; set; }
                        public class NatureOfProfitInLieuOfSalaryTypeJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same null-or-empty rule, applied to rows of the profit-in-lieu list.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                }
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// Rows use Sal-prefixed key names (SalNatureDesc, SalOthNatOfInc,
                    /// SalOthAmount) rather than the names in the nature classes above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsTypeJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsTypeJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is left out when null or "". SalNatureDesc and
                        /// SalOthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public Int64 SalOthAmount { get; set; }
                    }
                }
                public class Section10_13AJSon
                {
                    /// <summary>
                    /// Placeofwork has both an ignore-null attribute and a ShouldSerialize method.
                    /// The method also drops "", which the attribute alone would write as an empty
                    /// string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Placeofwork { get; set; }
                    public bool ShouldSerializePlaceofwork()
                    {
                        if (string.IsNullOrEmpty(Placeofwork))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The six amounts are always written. EligbleExmpAllwncUs13A is stored as set
                    /// and is not computed from ActlHRARecv, ActlRentPaid or the percentage fields.
                    /// </summary>
                    public Int64 ActlHRARecv { get; set; }
                    public Int64 ActlRentPaid { get; set; }
                    public Int64 DtlsSalUsSec171 { get; set; }
                    public Int64 ActlRentPaid10Per { get; set; }
                    public Int64 Sal40Or50Per { get; set; }
                    public Int64 EligbleExmpAllwncUs13A { get; set; }
                }
            }
            public class ScheduleHPJson
            {
                /// <summary>
                /// Each list entry describes one property. PassThroghIncome and
                /// TotalIncomeChargeableUnHP are always written and are not summed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public Int64 PassThroghIncome { get; set; }
                public Int64 TotalIncomeChargeableUnHP { get; set; }
                /// <summary>
                /// PropCoOwnedFlg and ifLetOut are free strings with no check on their content.
                /// CoOwners and TenantDetails are dropped when null, so a caller can omit them
                /// regardless of what the flags say.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public Int64 HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// AsseseeShareProperty is a double with no condition, so it is written even at
                    /// 0. By contrast, each co-owner's PercentShareProperty is dropped at 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class CoOwnersJson
                    {
                        public Int64 CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner are decided independently. Either, both
                        /// or neither key can appear, depending on which strings are non-empty.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// The exact comparison with 0.00 omits only 0.0 and -0.0. A tiny value
                        /// such as 0.001 is still written, and 33.33 is written as 33.33.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0.00)
                                return false;
                            else
                                return true;
                        }
                    }
                    public class TenantDetailsJson
                    {
                        /// <summary>
                        /// TenantSNo is a 32-bit int, unlike the Int64 HPSNo and CoOwnersSNo, so
                        /// its range tops out at 2,147,483,647.
                        /// </summary>
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PANTANofTenant has its own condition, separate from PANofTenant. When
                        /// both strings are non-empty, both keys are written.
                        /// </summary>
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Rent figures for one property. RentNotRealized, LocalTaxes and
                    /// ArrearsUnrealizedRentRcvd appear only when nonzero. For example, with
                    /// AnnualLetableValue 120000, RentNotRealized 0 and LocalTaxes 6000, the output
                    /// has AnnualLetableValue and LocalTaxes but no RentNotRealized key.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public Int64 AnnualLetableValue { get; set; }
                        public Int64 RentNotRealized { get; set; }
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// TotalUnrealizedAndTax, BalanceALV, ThirtyPercentOfBalance, TotalDeduct
                        /// and IncomeOfHP are stored values. No code here computes them from the
                        /// inputs above, so the caller must keep them consistent.
                        /// </summary>
                        public Int64 TotalUnrealizedAndTax { get; set; }
                        public Int64 BalanceALV { get; set; }
                        public Int64 AnnualOfPropOwned { get; set; }
                        public Int64 ThirtyPercentOfBalance { get; set; }
                        /// <summary>
                        /// IntOnBorwCap is a separate field from Section24B.TotalInterestUs24B.
                        /// Nothing here ties the two together, and the Section24B object is dropped
                        /// when null.
                        /// </summary>
                        public Int64 IntOnBorwCap { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public Int64 TotalDeduct { get; set; }
                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 IncomeOfHP { get; set; }
                    }
                }
            }
            /// <summary>
            /// Declared at ITRJSon level and referenced from RentdetailsJson.Section24B.
            /// TotalInterestUs24B is not summed from the InterestUs24B values in the list.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public Int64 TotalInterestUs24B { get; set; }
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    /// <summary>
                    /// DateofLoan is kept as text and never parsed, so any format set by the caller
                    /// is written as is. It is left out when null or empty.
                    /// </summary>
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// These three amounts are always written, even at zero.
                    /// </summary>
                    public Int64 TotalLoanAmt { get; set; }
                    public Int64 LoanOutstndngAmt { get; set; }
                    public Int64 InterestUs24B { get; set; }
                }
            }
            public partial class Itr3scheduleBPJSon
            {
                /// <summary>
                /// BusinessIncOthThanSpec is dropped when null. SpecBusinessInc,
                /// SpecifiedBusinessInc and BusSetoffCurrYr have no per-property null rule, so a
                /// null there follows the serializer settings. IncChrgUnHdProftGain is always
                /// written and is not derived from the nested objects.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                public Int64 IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                public partial class BusinessincoththanspecJSon
                {
                    public Int64 ProfBfrTaxPL { get; set; }
                    public Int64 NetPLFromSpecBus { get; set; }
                    public Int64 NetPLFromSpecifiedBus { get; set; }

                    /// <summary>
                    /// Of the nested objects in this class, only ExpDebToPLOthHeadDtls carries
                    /// NullValueHandling.Ignore. A null IncRecCredPLOthHeadDtls,
                    /// ProfitLossInclRefrdSec, ProfitFrmActCvrd, IncCredPL or
                    /// DepreciationAllowITAct32 follows the serializer settings.
                    /// </summary>
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    public Int64 PLUs44sChapXIIG { get; set; }

                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }

                    public Int64 TotalProfitFrmActCvrd { get; set; }

                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }

                    public IncCredPLJSon IncCredPL { get; set; }
                    public Int64 IncCredPLNotChargable { get; set; }
                    /// <summary>
                    /// BalancePLOthThanSpecBus, AdjustedPLOthThanSpecBus and the other running
                    /// figures are stored values. Nothing in this class adds or subtracts them.
                    /// </summary>
                    public Int64 BalancePLOthThanSpecBus { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeExpenseJSon ExpDebToPLOthHeadDtls { get; set; }
                    public Int64 ExpDebToPLExemptInc { get; set; }
                    public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public Int64 TotExpDebPL { get; set; }
                    public Int64 AdjustedPLOthThanSpecBus { get; set; }
                    public Int64 DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// These five amounts are plain Int64 values, separate from the PARTA_OIJSon
                    /// breakdown classes. A value such as TotAmtDisallUs37 must be copied into
                    /// AmtDebPLDisallowUs37 by the caller, because nothing here links them.
                    /// </summary>
                    public Int64 AmtDebPLDisallowUs36 { get; set; }
                    public Int64 AmtDebPLDisallowUs37 { get; set; }
                    public Int64 AmtDebPLDisallowUs40 { get; set; }
                    public Int64 AmtDebPLDisallowUs40A { get; set; }
                    public Int64 AmtDebPLDisallowUs43B { get; set; }
                    public Int64 InterestDisAllowUs23SMEAct { get; set; }
                    /// <summary>
                    /// DeemIncUs41 and DeemIncUs3380HHD80IA have no ShouldSerialize method, so they
                    /// are always written, even at zero.
                    /// </summary>
                    public Int64 DeemIncUs41 { get; set; }
                    public Int64 DeemIncUs3380HHD80IA { get; set; }
                    public Int64 DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// Each of the nine one-line ShouldSerialize methods from DeemIncUs32AD to
                    /// DeemIncUs80IA omits its key at 0 and writes any other value, negatives
                    /// included. With DeemIncUs33AB = 0 and DeemIncUs72A = 1500, only the
                    /// DeemIncUs72A key appears among these.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD() { if (DeemIncUs32AD != 0) return true; else return false; }
                    public Int64 DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB() { if (DeemIncUs33AB != 0) return true; else return false; }
                    public Int64 DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA() { if (DeemIncUs33ABA != 0) return true; else return false; }
                    public Int64 DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA() { if (DeemIncUs35ABA != 0) return true; else return false; }
                    public Int64 DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB() { if (DeemIncUs35ABB != 0) return true; else return false; }
                    public Int64 DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A() { if (DeemIncUs40A3A != 0) return true; else return false; }
                    public Int64 DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A() { if (DeemIncUs72A != 0) return true; else return false; }
                    public Int64 DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD() { if (DeemIncUs80HHD != 0) return true; else return false; }
                    public Int64 DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA() { if (DeemIncUs80IA != 0) return true; else return false; }
                    /// <summary>
                    /// Like DeemIncUs41, DeemIncUs43CA has no condition, so it appears in every
                    /// output, even at 0.
                    /// </summary>
                    public Int64 DeemIncUs43CA { get; set; }
                    /// <summary>
                    /// This amount and the AnyOthIncNotInclIn fields below are always written.
                    /// </summary>
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 AnyOthIncNotInclInSalary { get; set; }
                    public Int64 AnyOthIncNotInclInBonus { get; set; }
                    public Int64 AnyOthIncNotInclInCommission { get; set; }
                    public Int64 AnyOthIncNotInclInInterest { get; set; }
                    public Int64 AnyOthIncNotInclInOthers { get; set; }
                    public Int64 IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// TotAfterAddToPLDeprOthSpecInc is stored as set. It is not summed from the
                    /// additions listed above it.
                    /// </summary>
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// Always written. With default settings the key keeps its underscores as
                    /// DeductUs32_1_iii.
                    /// </summary>
                    public Int64 DeductUs32_1_iii { get; set; }
                }
            }
        }
    }
}
