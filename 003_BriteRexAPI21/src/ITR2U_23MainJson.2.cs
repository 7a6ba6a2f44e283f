/*
 * Defines nested classes that Newtonsoft.Json turns into, and reads back from, one JSON return
 * document, covering a salary schedule, a house-property schedule and a capital-gains schedule.
 * Each property becomes a JSON key with the same spelling, because nothing overrides the names.
 * Keys are left out in two ways: `[JsonProperty(NullValueHandling.Ignore)]` drops a null
 * reference, and a public `ShouldSerialize<Property>()` method, which Json.NET finds by name and
 * calls during serialization, drops the key whenever it returns false. The classes hold values
 * only. No totals are computed or checked here, so every derived figure must be filled in by the
 * caller before serializing.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class
    ITR2U_23MainJson
    {

        public partial class ITRJson
        {

            public partial class PartA_139_8AJson
            {
                public partial class Applicable_139_8AJson
                {
                    /// <summary>
                    /// Neither string has an attribute or a `ShouldSerialize` method, so with
                    /// default serializer settings a null value is written as JSON null rather than
                    /// left out.
                    /// </summary>
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
            }


            /// <summary>
            /// Salary schedule. The total fields beside `Salaries` are independent stored numbers,
            /// and nothing in this class checks them against the list entries.
            /// </summary>
            public class ScheduleSJson
            {


                /// <summary>
                /// Only null is dropped here. An empty list still serializes as `[]`, so set the
                /// property to null to leave the key out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }


                /// <summary>
                /// Plain `long` fields with no `ShouldSerialize` method are always written,
                /// including a value of 0.
                /// </summary>
                public long TotalGrossSalary { get; set; }


                /// <summary>
                /// This total and the itemized `AllwncExemptUs10` object below are separate
                /// properties, and no code keeps them consistent.
                /// </summary>
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }

                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Json.NET pairs this method with `TANofEmployer` by its name. A null or ""
                    /// value drops the key, while any other string, even " ", is written. If the
                    /// property is renamed without renaming this method, the pairing silently stops
                    /// working.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer)) return false;
                        return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// Each amount below sits beside an optional breakdown object or list. The
                    /// amount is always written, and the breakdown is dropped when null.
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
                        /// <summary>
                        /// `IncomeNotified89A` is a single amount while `IncomeNotified89AType` is
                        /// a list of entries. They are not linked, so an empty or missing list does
                        /// not zero the amount.
                        /// </summary>
                        public long IncomeNotified89A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                        public long IncomeNotifiedOther89A { get; set; }
                        public long IncomeNotifiedPrYr89A { get; set; }

                    }
                    /// <summary>
                    /// `NatureOfSalaryJson`, `NatureOfPerquisitesJson` and
                    /// `NatureOfProfitInLieuOfSalaryJson` have identical shapes but each declares
                    /// its own nested `OthersIncDtlsJson`. Their items are therefore distinct types
                    /// and cannot be moved between lists without copying, and a change to one shape
                    /// usually has to be repeated in the other two.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Only `OthNatOfInc` is conditional. `NatureDesc` is written even when
                            /// null, and `OthAmount` is written even when 0. For example,
                            /// {NatureDesc="A", OthNatOfInc="", OthAmount=0} serializes as
                            /// {"NatureDesc":"A","OthAmount":0}.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                                return true;
                            }
                            public long OthAmount { get; set; }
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
                            /// This method applies the same empty-string rule as the salary
                            /// breakdown item, in its own nested type.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                                return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This is the third copy of the empty-string rule, again for this
                            /// class's own item type.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                                return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Itemized allowance details follow the same pattern as the breakdown items above,
                /// but with `Sal`-prefixed key names, so they are not interchangeable with
                /// `OthersIncDtlsJson`.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// An empty `SalOthNatOfInc` drops only that key. `SalNatureDesc` and
                        /// `SalOthAmount` stay in the output.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false;
                            return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }


                /// <summary>
                /// The deduction fields are always written, even when 0. `TotIncUnderHeadSalaries`
                /// is not computed from them or from `NetSalary` in this class.
                /// </summary>
                public long DeductionUS16 { get; set; }

                public long DeductionUnderSection16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long TotIncUnderHeadSalaries { get; set; }
            }

            /// <summary>
            /// House-property schedule. There is one `PropertyDetailsJson` per property, each
            /// carrying its own co-owner, tenant and rent blocks.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// `HPSNo` is an `int` with no condition, so it is always written. The class
                    /// does nothing to make the numbers unique or sequential across the list.
                    /// </summary>
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// Because this property uses the null attribute and not a `ShouldSerialize`
                    /// check, only null is dropped here, and "" is still written as an empty
                    /// string. Most other optional strings in this document drop "" as well.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// `AsseseeShareProperty` is a `double` that is always written, including 0.
                    /// Nothing here checks it against the co-owners' `PercentShareProperty` values.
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
                        /// `PAN_CoOwner` and `Aadhaar_CoOwner` are dropped independently when
                        /// empty, so a co-owner entry may carry either, both or neither of them.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) return false;
                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false;
                            return true;
                        }
                        public double PercentShareProperty { get; set; }
                        public bool ShouldSerializePercentShareProperty()
                        {
                            // This is an exact comparison with 0, so 0.0 (and -0.0) drop the key
                            // while a tiny value such as 0.0001 is still written.
                            if (PercentShareProperty == 0) return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// `ifLetOut` has no attribute or method, so it is always written, as null when
                    /// unset under default settings. Nothing here ties it to whether
                    /// `TenantDetails` or `Rentdetails` is present.
                    /// </summary>
                    public string ifLetOut { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// Each tenant identifier below has its own empty-string check. For example, a
                    /// tenant with only `PANofTenant` set serializes `TenantSNo`, `NameofTenant`
                    /// and `PANofTenant`, and the other two keys are left out.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) return false;
                            return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) return false;
                            return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) return false;
                            return true;
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Rent figures fall into two groups. `RentNotRealized`, `LocalTaxes`,
                    /// `IntOnBorwCap` and `ArrearsUnrealizedRentRcvd` are left out when 0, while
                    /// every other `long` here is always written.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }


                        public long RentNotRealized { get; set; }
                        public bool ShouldSerializeRentNotRealized()
                        {
                            // The test is "not zero", so a negative amount is still serialized.
                            // Only an exact 0 is suppressed.
                            if (RentNotRealized != 0) return true;
                            else return false;
                        }


                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) return true;
                            else return false;
                        }
                        /// <summary>
                        /// This total is always written, even when both `RentNotRealized` and
                        /// `LocalTaxes` above were left out as 0. It is a stored value, not a sum
                        /// computed here.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }


                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        /// <summary>
                        /// `ThirtyPercentOfBalance` is stored as given. Nothing in this class
                        /// derives it from `BalanceALV` or any other field.
                        /// </summary>
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0) return true;
                            else return false;
                        }



                        /// <summary>
                        /// `TotalDeduct` is always written, even when `IntOnBorwCap` above was left
                        /// out as 0.
                        /// </summary>
                        public long TotalDeduct { get; set; }


                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) return true;
                            else return false;
                        }


                        /// <summary>
                        /// `IncomeOfHP` is always written and is not computed from the fields
                        /// above.
                        /// </summary>
                        public long IncomeOfHP { get; set; }
                    }
                }

                /// <summary>
                /// The key is written exactly as this property is spelled, so correcting the
                /// spelling would change the JSON key.
                /// </summary>
                public long PassThroghIncome { get; set; }


                /// <summary>
                /// `TotalIncomeChargeableUnHP` is a stored total, always written, and not summed
                /// from `PropertyDetails`.
                /// </summary>
                public long TotalIncomeChargeableUnHP { get; set; }
            }

            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// The whole short-term block is left out when null. Once it is present, its plain
                /// `long` fields are all written, even as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                public class ShortTermCapGainFor23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// This short-term land/building type is a different class from the one with
                    /// the same name under `LongTermCapGain23Json`. The enclosing class tells them
                    /// apart, and their fields differ.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Dates are plain strings with no parsing or format check here. Each
                            /// date key is dropped when null or "", and is otherwise written
                            /// exactly as given.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!string.IsNullOrEmpty(DateofPurchase)) return true;
                                else return false;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (!string.IsNullOrEmpty(DateofSale)) return true;
                                else return false;
                            }
                            /// <summary>
                            /// `FullConsideration`, `PropertyValuation` and `FullConsideration50C`
                            /// are three separate stored amounts. None of them is chosen or derived
                            /// from the others in this class.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// Unlike the long-term records, the short-term record keeps a single
                            /// `ImproveDate` at this level and drops it when empty.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(ImproveDate)) return true;
                                else return false;
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public long DeductionUs54B { get; set; }
                            public long STCGonImmvblPrprty { get; set; }
                            /// <summary>
                            /// The transfer details object is dropped only when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    /// <summary>
                    /// Each list entry pairs an optional detail object with a section code.
                    /// `MFSectionCode` has no condition, so it is written even when null.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// `NRISecur115AD` and `SaleOnOtherAssets` share the type
                    /// `EquityOrUnitSec94TypeJson`, while the detail object inside
                    /// `EquityMFonSTTJson` uses a different type.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// The flag string is always written, while `UnutilizedCg` is dropped when
                    /// null. No code makes one depend on the other.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// The pass-through amounts are always written, even when 0.
                    /// `PassThrIncNatureSTCG` is not computed from the three rate-specific fields
                    /// that follow.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// `TotalSTCG` is a stored value, not a sum of the short-term fields above.
                    /// </summary>
                    public long TotalSTCG { get; set; }
                }
                /// <summary>
                /// The whole long-term block is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                public partial class LongTermCapGain23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// The long-term land/building record adds indexed cost, an itemized
                    /// `CostOfImprovements`, `ExemptionOrDednUs54` and `DeductSec48`, and it has no
                    /// single `ImproveDate` property.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public string DateofPurchase { get; set; }
                            public bool ShouldSerializeDateofPurchase()
                            {
                                // This uses the same empty-string rule as the short-term dates,
                                // written with the test reversed, and it behaves identically.
                                if (string.IsNullOrEmpty(DateofPurchase)) return false;
                                return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale)) return false;
                                return true;
                            }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// The list itself has no null attribute, so an unset list is
                                /// written as null under default settings, even though the
                                /// enclosing object can be dropped.
                                /// </summary>
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    /// <summary>
                                    /// `ImproveDate` here has no `ShouldSerialize` method, so null
                                    /// or "" is still written. This differs from the short-term
                                    /// `ImproveDate`.
                                    /// </summary>
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public long LTCGonImmvblPrprty { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    /// <summary>
                    /// One class serves both `SaleofBondsDebntr` and every `Proviso112Applicable`
                    /// entry. Its `DeductSec48` has no attribute, so when it is null it is written
                    /// as JSON null.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        /// <summary>
                        /// Neither property of a `Proviso112Applicable` entry carries a null
                        /// attribute, so null values are written rather than dropped.
                        /// </summary>
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// `SaleOfEquityShareUs112A` and `NRISaleOfEquityShareUs112A` share this class,
                    /// so a field added here appears under both keys.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                    /// <summary>
                    /// As on the short-term side, the flag is always written and the
                    /// unutilized-gain detail is dropped only when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    /// <summary>
                    /// These pass-through amounts are always written, even when 0, and the first is
                    /// not summed from the later ones here.
                    /// </summary>
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }

                    public long PassThrIncNatureLTCG20Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// `TotalLTCG` is a stored value, always written, and not computed from the
                    /// long-term blocks.
                    /// </summary>
                    public long TotalLTCG { get; set; }
                }
                /// <summary>
                /// `SumOfCGIncm`, `IncmFromVDATrnsf` and `TotScheduleCGFor23` are independent
                /// stored totals. This class does not add the short-term and long-term totals
                /// together.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long TotScheduleCGFor23 { get; set; }
                /// <summary>
                /// Each of the last three blocks is dropped only when null. An empty object is
                /// still written as `{}`.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
            }

        }
    }
}
