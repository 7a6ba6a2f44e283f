/*
 * Declares nested data classes that Newtonsoft.Json turns into JSON and reads back. Class nesting
 * sets the JSON nesting: a property typed as another class becomes a nested object, and a List
 * becomes an array. Output is trimmed in two ways. Properties marked with NullValueHandling.Ignore
 * are left out when null. Public ShouldSerializeX methods, which Newtonsoft finds by name, leave
 * out zero numbers or null and empty strings. No member computes anything, so every total and net
 * figure is stored exactly as the caller assigns it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_OIJSon
            {
                public partial class AmtDisallUs36Json
                {
                    /// <summary>
                    /// All six amounts are long and start at 0. None has a predicate or attribute
                    /// here, so under default serializer settings each is written even when zero.
                    /// </summary>
                    public long SpecResrvTranfr { get; set; }
                    public long FamPlanPromoExp { get; set; }
                    public long SecuritiesPaidAmt { get; set; }
                    public long MrktLossOthExpLossICDS { get; set; }
                    public long OthDisallowances { get; set; }
                    /// <summary>
                    /// No code here sums the five fields above into this total. If the caller sets
                    /// SpecResrvTranfr to 100 and OthDisallowances to 50 but leaves this at 0, the
                    /// output shows 0.
                    /// </summary>
                    public long TotAmtDisallUs36 { get; set; }
                }
                /// <summary>
                /// Holds nine amounts and their total. Like the other amount groups here, no field
                /// is dropped for being zero.
                /// </summary>
                public class AmtDisallUs37Json
                {
                    public long CapitalNatureExp { get; set; }

                    public long PersonalExp { get; set; }

                    public long BusOrProfessnExp { get; set; }

                    public long PoliticPartyExp { get; set; }

                    public long LawVoilatPenalExp { get; set; }

                    public long OthPenalFineExp { get; set; }

                    public long OffenceExp { get; set; }

                    public long ContigentLiability { get; set; }

                    public long OthAmtNotAllowUs37 { get; set; }

                    /// <summary>
                    /// This total is set by the caller and is not summed from the nine fields
                    /// above.
                    /// </summary>
                    public long TotAmtDisallUs37 { get; set; }
                }
                /// <summary>
                /// The last two properties are both totals. No code here derives either one from
                /// the other or from the fields above them.
                /// </summary>
                public class AmtDisallUs40Json
                {
                    public long NonCompChapXVIIBAmt { get; set; }

                    public long NonComp40aiiChapXVIIBAmt { get; set; }

                    public long NonComp40aibChapXVIIBAmt { get; set; }

                    public long NonComp40aiiiChapXVIIBAmt { get; set; }

                    public long TaxAmtOnProfits { get; set; }

                    public long WTAmt { get; set; }

                    public long RolyatyOrServiceFee { get; set; }

                    public long IntSalBonPartner { get; set; }

                    public long OthDisallow { get; set; }

                    public long TotAmtDisallUs40 { get; set; }
                    /// <summary>
                    /// This is a separate value from TotAmtDisallUs40 and is not added into it by
                    /// anything in this class.
                    /// </summary>
                    public long AmtDisallUs40PyNowAll { get; set; }




                }
                /// <summary>
                /// Holds five amounts and a total. The layout matches the other disallowance
                /// groups, and every field is written under default settings.
                /// </summary>
                public class AmtDisallUs40AJson
                {
                    public long AmtPaidUs40A2b { get; set; }

                    public long AmtGT20kCash { get; set; }

                    public long ProvPmtGrat { get; set; }

                    public long ContToSetupTrust { get; set; }

                    /// <summary>
                    /// This property shares its name with OthDisallow in AmtDisallUs40Json. Each
                    /// one is written inside its own parent object, so the two never collide in the
                    /// JSON.
                    /// </summary>
                    public long OthDisallow { get; set; }

                    public long TotAmtDisallUs40A { get; set; }
                }
                /// <summary>
                /// Wraps a single nested object. AmtUs43B carries no NullValueHandling attribute,
                /// so under default settings a null value is written as a JSON null rather than
                /// left out.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {


                    /// <summary>
                    /// The fully qualified type points at the class nested just below. Its
                    /// properties become the keys of the nested object.
                    /// </summary>
                    public ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson AmtUs43B { get; set; }

                    /// <summary>
                    /// It has the same property names as AmtDisall43BJson.AmtUs43BJson but is a
                    /// distinct type. Moving values between the two needs a copy field by field.
                    /// </summary>
                    public class AmtUs43BNowAllJson
                    {
                        public long TaxDutyCesAmt { get; set; }

                        public long ContToEmpPFSFGF { get; set; }

                        public long EmpBonusComm { get; set; }

                        public long IntPayaleToFI { get; set; }

                        public long IntPayaleToFISchBank { get; set; }

                        public long LeaveEncashPayable { get; set; }

                        public long RailwayAssetsPayable { get; set; }

                        public long MSEPayable { get; set; }

                        public long TotAmtUs43b { get; set; }
                        /// <summary>
                        /// The initializer gives the same 0 a long already defaults to. When the
                        /// key is missing on deserialization, the value stays 0.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }
                /// <summary>
                /// This is the second wrapper with the same shape as the one above. It keeps its
                /// own nested type, so changes to one class do not carry over to the other.
                /// </summary>
                public class AmtDisall43BJson
                {
                    public ITRJSon.PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson AmtUs43B { get; set; }

                    public class AmtUs43BJson
                    {
                        public long TaxDutyCesAmt { get; set; }

                        public long ContToEmpPFSFGF { get; set; }

                        public long EmpBonusComm { get; set; }

                        public long IntPayaleToFI { get; set; }
                        /// <summary>
                        /// There is no initializer here, yet the value still starts at 0 as a long
                        /// default. The JSON key matches SumPayaleLoanBrToFinComp in the other
                        /// wrapper.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set;
                        }

                        public long IntPayaleToFISchBank { get; set; }

                        public long LeaveEncashPayable { get; set; }

                        public long RailwayAssetsPayable { get; set; }

                        public long MSEPayable { get; set; }

                        /// <summary>
                        /// The total is assigned by the caller. No code here sums TaxDutyCesAmt
                        /// through MSEPayable into it.
                        /// </summary>
                        public long TotAmtUs43b { get; set; }
                    }
                }
                /// <summary>
                /// Only holds a reference to ITRJSon.ExciseCustomsVATJson. With no null handling, a
                /// null value is written as a JSON null under default settings.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }


            /// <summary>
            /// Both properties are dropped when null. Setting only TradingConcern and leaving
            /// ManfactrConcern null yields an object with a single key.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                /// <summary>
                /// QuantitDet has no null handling. Under default settings a null list is written
                /// as null, while an empty list is written as [].
                /// </summary>
                public class TradingconcernJSon
                {
                    public List<QuantitDetJson> QuantitDet { get; set; }


                }
                /// <summary>
                /// Both sub-objects hold their own QuantitDet list of the shared QuantitDetJson row
                /// type. Neither has null handling, so an unset one is written as null under
                /// default settings.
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
                /// Each row writes ItemName, UnitOfMeasure, OpeningStock, PurchaseQty, SaleQty,
                /// ClgStock and AnyShortExces with no predicate. The four fields paired with
                /// ShouldSerialize methods appear only when non-zero.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }

                    public string UnitOfMeasure { get; set; }

                    public long OpeningStock { get; set; }

                    public long PurchaseQty { get; set; }

                    public long PrevYrConsum { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing PrevYrConsum and skips the key when it
                    /// returns false. A value of 0 leaves the key out, while 25 or -3 is written
                    /// because the test is != 0. The check applies only when serializing;
                    /// deserialization reads the key whenever it is present.
                    /// </summary>
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (this.PrevYrConsum != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long PrevyrManfact { get; set; }
                    /// <summary>
                    /// Newtonsoft pairs the method with its property by exact name. Renaming
                    /// PrevyrManfact without also renaming this method would leave the property
                    /// written even when zero.
                    /// </summary>
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (this.PrevyrManfact != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long SaleQty { get; set; }

                    public long ClgStock { get; set; }

                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// The lowercase y in the method name matches the property yldFinisProd as it
                    /// is spelled. Zero is omitted.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (this.yldFinisProd != 0) { return true; }
                        else
                        { return false; }
                    }
                    /// <summary>
                    /// PercentYld is a long, so only whole numbers can be stored. A value of 0 is
                    /// left out of the output.
                    /// </summary>
                    public long PercentYld { get; set; }
                    public bool ShouldSerializePercentYld()
                    {
                        if (this.PercentYld != 0) { return true; }
                        else
                        { return false; }
                    }
                    /// <summary>
                    /// This field has no predicate, so zero and negative values are both written.
                    /// </summary>
                    public long AnyShortExces { get; set; }
                }
            }
            /// <summary>
            /// The totals and net figures below are plain properties. Nothing here derives
            /// NetSalary or TotIncUnderHeadSalaries from the salary list or the deductions.
            /// </summary>
            public class ScheduleSJson
            {
                /// <summary>
                /// A null list drops the Salaries key entirely, while an empty list is written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }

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

                /// <summary>
                /// DeductionUnderSection16ia, EntertainmntalwncUs16ii and ProfessionalTaxUs16iii
                /// have no attributes, so each is written even when zero.
                /// </summary>
                public long DeductionUnderSection16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long TotIncUnderHeadSalaries { get; set; }

                /// <summary>
                /// Each list entry describes one employer. NameOfEmployer and NatureOfEmployment
                /// are written even when null under default settings, but TANofEmployer is not.
                /// </summary>
                public class SalariesJson
                {


                    public string NameOfEmployer { get; set; }

                    public string NatureOfEmployment { get; set; }

                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// The key is left out when TANofEmployer is null or "". A string of spaces is
                    /// still written, because IsNullOrEmpty does not treat whitespace as empty.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer)) { return false; }
                        else { return true; }
                    }
                    /// <summary>
                    /// A null AddressDetail is left out. Its type is declared outside this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// Holds three amount and detail pairs: Salary with NatureOfSalary,
                    /// ValueOfPerquisites with NatureOfPerquisites, and ProfitsinLieuOfSalary with
                    /// NatureOfProfitInLieuOfSalary. Each amount is written even when zero, and
                    /// each detail object is dropped when null.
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

                        /// <summary>
                        /// A null list drops the key. The element type is declared outside this
                        /// class.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                        public long IncomeNotifiedOther89A { get; set; }

                        public long IncomeNotifiedPrYr89A { get; set; }
                    }


                    /// <summary>
                    /// The three Nature classes all use the JSON key OthersIncDtls for their list
                    /// but have separately named row types. A row of one type cannot be added to
                    /// another's list.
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
                            /// NatureDesc and OthAmount have no predicate. Only OthNatOfInc is
                            /// omitted, and only when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) { return false; }
                                else { return true; }
                            }

                            public long OthAmount { get; set; }
                        }
                    }


                    /// <summary>
                    /// Same row shape as NatureOfSalaryJson. The only difference is the nested type
                    /// name OthersIncDtlsJson.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) { return false; }
                                else { return true; }
                            }

                            public long OthAmount { get; set; }
                        }
                    }


                    /// <summary>
                    /// This is the third copy of the same row shape, with its own nested type.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfProfitInLieuOfSalaryTypeJson> OthersIncDtls { get; set; }

                        public class NatureOfProfitInLieuOfSalaryTypeJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) { return false; }
                                else { return true; }
                            }
                            public long OthAmount { get; set; }

                        }
                    }
                }


                /// <summary>
                /// A null AllwncExemptUs10Dtls list is left out. Each row carries a description, an
                /// optional other-nature text and an amount.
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
                        /// SalOthNatOfInc is dropped when null or "". SalNatureDesc and
                        /// SalOthAmount have no such check.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) { return false; }
                            else { return true; }
                        }

                        public long SalOthAmount { get; set; }
                    }
                }
                /// <summary>
                /// Only Placeofwork can be omitted. The five long amounts have no attributes, and
                /// none of them is computed from the others here.
                /// </summary>
                public class Section10_13AJSon
                {
                    /// <summary>
                    /// The attribute drops a null value, and the predicate below also drops "". So
                    /// both null and "" leave the key out, while "X" is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Placeofwork { get; set; }
                    public bool ShouldSerializePlaceofwork()
                    {
                        if (string.IsNullOrEmpty(Placeofwork)) { return false; }
                        else { return true; }
                    }
                    public long ActlHRARecv { get; set; }

                    public long ActlRentPaid { get; set; }

                    public long DtlsSalUsSec171 { get; set; }

                    public long ActlRentPaid10Per { get; set; }

                    public long Sal40Or50Per { get; set; }

                    public long EligbleExmpAllwncUs13A { get; set; }
                }
            }
            /// <summary>
            /// PropertyDetails is dropped when null. PassThroghIncome and TotalIncomeChargeableUnHP
            /// are stored as given and are not summed from the property entries.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                public long PassThroghIncome { get; set; }

                public long TotalIncomeChargeableUnHP { get; set; }
                /// <summary>
                /// Describes one property entry. Its optional address, co-owner list, tenant list
                /// and rent details are dropped when null, and the other fields have no null
                /// handling.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// The attribute drops only null. An empty string has no predicate here, so it
                    /// is written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }

                    public string PropCoOwnedFlg { get; set; }

                    /// <summary>
                    /// This is a double with no predicate, so 0 is written. By contrast, the
                    /// co-owner PercentShareProperty below is dropped at 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// ifLetOut has no null handling. A null value is written as a JSON null under
                    /// default settings.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// PAN_CoOwner and Aadhaar_CoOwner are each omitted when null or "".
                    /// CoOwnersSNo and NameCoOwner have no predicate.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public long CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }

                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) { return false; }
                            else { return true; }
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) { return false; }
                            else { return true; }
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// This is an exact comparison on a double. A value of 0.0 is omitted,
                        /// while 0.5 or 50 is written. NaN is not equal to 0, so it would be
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0) { return false; }
                            else { return true; }
                        }
                    }



                    /// <summary>
                    /// RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd are omitted when
                    /// zero. Every other amount in this class is written even at 0.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }

                        public long RentNotRealized { get; set; }
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0) { return true; }
                            else { return false; }
                        }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) { return true; }
                            else { return false; }
                        }

                        /// <summary>
                        /// This total is still written when both RentNotRealized and LocalTaxes are
                        /// omitted for being zero. No code links this value to those two.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }

                        public long BalanceALV { get; set; }

                        public long AnnualOfPropOwned { get; set; }

                        public long ThirtyPercentOfBalance { get; set; }

                        public long IntOnBorwCap { get; set; }

                        /// <summary>
                        /// Section24BJSon is declared directly inside ITRJSon and is found here
                        /// through the enclosing scope. A null value is left out.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }

                        /// <summary>
                        /// TotalDeduct, like the other derived-looking amounts here, holds only
                        /// what the caller assigns.
                        /// </summary>
                        public long TotalDeduct { get; set; }

                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) { return true; }
                            else { return false; }
                        }

                        public long IncomeOfHP { get; set; }
                    }
                    /// <summary>
                    /// TenantSNo is an int, while the property serial HPSNo is a long. The three
                    /// identifier strings are each dropped when null or "".
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }

                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// A null or "" PAN leaves the key out. The Aadhaar and PANTAN predicates
                        /// below follow the same rule on their own properties.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) { return false; }
                            else { return true; }
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) { return false; }
                            else { return true; }
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) { return false; }
                            else { return true; }
                        }
                    }
                }





            }
            /// <summary>
            /// Declared at the ITRJSon level so RentdetailsJson can reference it. Section24BDtls is
            /// dropped when null, and TotalInterestUs24B is stored as given rather than summed from
            /// the rows.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }

                public long TotalInterestUs24B { get; set; }
                /// <summary>
                /// Each row is one loan. Only DateofLoan can be omitted, and the two amounts and
                /// the interest are written even at 0.
                /// </summary>
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }

                    public string BankOrInstnName { get; set; }

                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// DateofLoan is a plain string with no format check here. It is left out when
                    /// null or "".
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) { return false; }
                        else { return true; }
                    }
                    public long TotalLoanAmt { get; set; }

                    public long LoanOutstndngAmt { get; set; }

                    public long InterestUs24B { get; set; }
                }
            }





            public partial class Itr3scheduleBPJSon
            {
                /// <summary>
                /// Only BusinessIncOthThanSpec is dropped when null. SpecBusinessInc,
                /// SpecifiedBusinessInc and BusSetoffCurrYr carry no attribute, so under default
                /// settings they are written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }

                /// <summary>
                /// The caller assigns this value. Nothing here combines it from the business,
                /// speculative or specified sub-objects.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }





                public partial class BusinessincoththanspecJSon
                {
                    /// <summary>
                    /// Starts a long run of amounts. Most of them have no predicate, so they are
                    /// written even when zero.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }


                    public long NetPLFromSpecBus { get; set; }


                    public long NetPLFromSpecifiedBus { get; set; }

                    /// <summary>
                    /// The object properties IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec,
                    /// ProfitFrmActCvrd, IncCredPL and DepreciationAllowITAct32 have no null
                    /// handling. They are written as null when unset under default settings.
                    /// </summary>
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    public long PLUs44sChapXIIG { get; set; }

                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }

                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }

                    public IncCredPLJSon IncCredPL { get; set; }

                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// Unlike the neighbouring object properties, this one is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeExpenseJSon ExpDebToPLOthHeadDtls { get; set; }


                    public long ExpDebToPLExemptInc { get; set; }

                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    /// <summary>
                    /// TotExpDebPL and AdjustedPLOthThanSpecBus are stored as assigned. No code
                    /// here subtracts or adds the expense fields to produce them.
                    /// </summary>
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



                    public long DeemIncUs41 { get; set; }

                    /// <summary>
                    /// DeemIncUs3380HHD80IA has no predicate and is written at 0. The separate
                    /// DeemIncUs items below are not summed into it by any code here.
                    /// </summary>
                    public long DeemIncUs3380HHD80IA { get; set; }

                    public long DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// There are nine properties from DeemIncUs32AD to DeemIncUs80IA, and each is
                    /// paired with a predicate that omits it at zero. For example, DeemIncUs33AB =
                    /// 0 leaves its key out, while 1200 writes "DeemIncUs33AB":1200.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD()
                    {
                        if (this.DeemIncUs32AD != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB()
                    {
                        if (this.DeemIncUs33AB != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA()
                    {
                        if (this.DeemIncUs33ABA != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA()
                    {
                        if (this.DeemIncUs35ABA != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB()
                    {
                        if (this.DeemIncUs35ABB != 0) { return true; }
                        else
                        { return false; }
                    }
                    /// <summary>
                    /// The method name must keep the property's exact spelling DeemIncUs40A3A, or
                    /// Newtonsoft will not pair them.
                    /// </summary>
                    public long DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A()
                    {
                        if (this.DeemIncUs40A3A != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A()
                    {
                        if (this.DeemIncUs72A != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD()
                    {
                        if (this.DeemIncUs80HHD != 0) { return true; }
                        else
                        { return false; }
                    }
                    public long DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA()
                    {
                        if (this.DeemIncUs80IA != 0) { return true; }
                        else
                        { return false; }
                    }
                    /// <summary>
                    /// DeemIncUs43CA sits after the conditional group but has no predicate. It is
                    /// written even when zero.
                    /// </summary>
                    public long DeemIncUs43CA { get; set; }

                    /// <summary>
                    /// This field and the five AnyOthIncNotIncl amounts below have no predicates.
                    /// Each is written at 0 under default settings.
                    /// </summary>
                    public long OthItemDisallowUs28To44DA { get; set; }

                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }

                    public long AnyOthIncNotInclInSalary { get; set; }

                    public long AnyOthIncNotInclInBonus { get; set; }

                    public long AnyOthIncNotInclInCommission { get; set; }

                    public long AnyOthIncNotInclInInterest { get; set; }
                }
            }
        }
    }
}
