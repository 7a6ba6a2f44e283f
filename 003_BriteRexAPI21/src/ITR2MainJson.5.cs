/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON, one class per
 * schedule or part, with no logic beyond choosing which members get written. A
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] attribute drops a reference member
 * while it is null. A public bool ShouldSerializeX() method, which Json.NET finds by its name,
 * drops property X when it returns false. These methods treat a null or empty string, a numeric
 * zero, or a DeductedYr not above zero as absent. Reading is not filtered, so an omitted member
 * keeps its default: an empty string comes back as null and an omitted amount as 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {


            public partial class ScheduleFAJson
            {

                public partial class DetailsOfTrustOutIndiaTrusteeJson
                {
                    /// <summary>
                    /// Json.NET calls this by name while writing the trustee object and leaves out
                    /// IncOfferedSchNo when it returns false. It treats null and "" alike, so a
                    /// blank schedule number never reaches the output as an empty string.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(this.IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }


                /// <summary>
                /// One foreign-income entry. The five string members up to AddressOfPerson carry no
                /// rule of their own, so a null value there is written or dropped according to
                /// whatever serializer settings are in use. The ShouldSerialize methods below strip
                /// zero amounts and blank schedule fields.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public long IncDerived { get; set; }
                    /// <summary>
                    /// Only exactly zero is dropped. A negative IncDerived such as -500 still
                    /// passes the != 0 test and is written, and an omitted value reads back as 0.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (this.IncDerived != 0)
                            return true;
                        else
                            return false;
                    }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Uses the same zero rule as IncDerived. The method name must match the
                    /// property name exactly; if either is renamed alone, Json.NET finds no method
                    /// and writes IncOfferedAmt every time, zero included.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (this.IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// IncOfferedSch and IncOfferedSchNo are filtered independently, so one can be
                    /// written while the other is left out.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(this.IncOfferedSch))
                            return true;
                        else
                            return false;
                    }

                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Uses the same rule as the trustee class's IncOfferedSchNo, so both
                    /// foreign-income shapes emit this key the same way.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(this.IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
            }


            public partial class Schedule5A2014Json
            {
                /// <summary>
                /// NameOfSpouse and PANOfSpouse have no filter, so an empty string is written as
                /// "". Only AadhaarOfSpouse below is dropped when blank.
                /// </summary>
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (!string.IsNullOrEmpty(this.AadhaarOfSpouse))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Each of the four head blocks is dropped on its own when null. When a block is
                /// present, all four long members of Sch5AIncTypeJson are written, zeros included,
                /// because that class has no ShouldSerialize methods.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }

                /// <summary>
                /// One shape is shared by all four heads above, so any member added here appears in
                /// every head block that is not null.
                /// </summary>
                public class Sch5AIncTypeJson
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }


            }


            public partial class ScheduleALJson
            {
                /// <summary>
                /// Dropped only when the list reference is null. An empty list is still written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Always written, 0 included, because neither an attribute nor a ShouldSerialize
                /// method covers it.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }

                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    /// <summary>
                    /// This member has no attribute, so a null address follows the serializer
                    /// settings rather than being dropped by this class.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }

                    /// <summary>
                    /// Address block whose optional parts drop out when blank: ResidenceName,
                    /// RoadOrStreet and ZipCode, plus PinCode when it is 0. ResidenceNo,
                    /// LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode carry no
                    /// rule.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (!string.IsNullOrEmpty(this.ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (!string.IsNullOrEmpty(this.RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// This PinCode is an int, unlike the long PinCode of
                        /// TrnsfImmblPrprtyDtlsJson. Being a number, it cannot keep a leading zero.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Zero means no pin. An address with PinCode 0 and a ZipCode writes only
                        /// the ZipCode key; with both empty, neither key appears.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (!string.IsNullOrEmpty(this.ZipCode))
                                return true;
                            else
                                return false;
                        }
                    }

                }


                /// <summary>
                /// Every category is a plain long with no filter, so all eight keys are written,
                /// zeros included, whenever MovableAsset itself is not null.
                /// </summary>
                public class MovableAssetJson
                {
                    public long DepositsInBank { get; set; }
                    public long SharesAndSecurities { get; set; }
                    public long InsurancePolicies { get; set; }
                    public long LoansAndAdvancesGiven { get; set; }
                    public long CashInHand { get; set; }
                    public long JewelleryBullionEtc { get; set; }
                    public long ArchCollDrawPaintSulpArt { get; set; }
                    public long VehiclYachtsBoatsAircrafts { get; set; }
                }
            }


            public partial class PartB_TIJson
            {
                /// <summary>
                /// Members of this class that are plain longs are written on every serialization,
                /// while CapGain and IncFromOS vanish when null.
                /// </summary>
                public long Salaries { get; set; }

                public long IncomeFromHP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }


                /// <summary>
                /// Holds short-term and long-term blocks plus a stored TotalCapGains. Nothing in
                /// this class ties TotalCapGains to TotalShortTerm plus TotalLongTerm; whatever was
                /// set is written.
                /// </summary>
                public class CapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Four rate buckets and their TotalShortTerm, all written even at 0 because
                    /// the block has no filter methods. TotalShortTerm is stored, not summed here.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }


                    /// <summary>
                    /// Like ShortTermJson: every member is always written, and TotalLongTerm is
                    /// stored as set.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }

                }

                /// <summary>
                /// Dropped when null, like CapGain.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }


                /// <summary>
                /// TotIncFromOS is a stored value and is not computed from the three members above
                /// it.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }

                /// <summary>
                /// From here to the end of the class every member is a plain long written on each
                /// serialization, 0 included. Negative values pass through unchanged.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                public long DeductionsUnderScheduleVIA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }

                public long LossesOfCurrentYearCarriedFwd { get; set; }

                public long DeemedIncomeUs115JC { get; set; }
            }


            public partial class PartB_TTIJson
            {
                /// <summary>
                /// The four flat members are always written. ComputationOfTaxLiability, TaxPaid and
                /// Refund below are each dropped when null.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A string with no rule of its own, so null handling follows the serializer
                /// settings and an empty string is written as "".
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                /// <summary>
                /// Only the nested TaxPayableOnTI, GrossTaxPay, TaxRelief and IntrstPay blocks can
                /// be left out, and only when null. Every long in this block is always written.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                    /// <summary>
                    /// Four longs with no filters; TaxPayableOnTotInc is stored as set, not derived
                    /// from the other three.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    public long Rebate87A { get; set; }
                    public long TaxPayableOnRebate { get; set; }

                    /// <summary>
                    /// The four surcharge members are independent stored values. No code here
                    /// derives TotalSurcharge from them.
                    /// </summary>
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnAboveCrore { get; set; }
                    public long Surcharge25ofSIBeforeMarginal { get; set; }
                    public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }

                    public long GrossTaxPayable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    /// <summary>
                    /// Both members are written even at 0 whenever GrossTaxPay is not null.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                    }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// TotTaxRelief is not computed from Section89, Section90 and Section91 here;
                    /// whatever was set is written.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    public long NetTaxLiability { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }

                    /// <summary>
                    /// TotalIntrstPay is stored as set and not summed from the four members above.
                    /// All five are written even at 0.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }

                    public long AggregateTaxInterestLiability { get; set; }
                }

                public partial class TaxPaidJson
                {
                    /// <summary>
                    /// TaxesPaid is dropped when null, but BalTaxPayable below is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// TotalTaxesPaid is stored, not summed from the four payment members here.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }

                    public long BalTaxPayable { get; set; }
                }

                public partial class RefundJson
                {
                    /// <summary>
                    /// Written even when 0, so a return with no refund still shows RefundDue.
                    /// </summary>
                    public long RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    /// <summary>
                    /// BankDtlsFlag is always written. Each list is dropped only when its reference
                    /// is null; an empty list is written as [].
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }



                    /// <summary>
                    /// No member has a filter, so a null string follows the serializer settings and
                    /// an empty one is written as "".
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }

                    /// <summary>
                    /// Same treatment as BankDetailTypeJson: four strings with no filters.
                    /// </summary>
                    public class ForeignBankDtlsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                        public string CountryCode { get; set; }
                    }
                }
            }


            public partial class ScheduleITJson
            {
                /// <summary>
                /// Dropped when the list is null. TotalTaxPayments is stored and written as set,
                /// not derived from the entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public partial class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// The if/else is the reverse of the other methods but gives the same result: a
                    /// null or empty PaymentType is omitted and anything else is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(this.PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// A plain string, so the serializer writes whatever text was set and applies
                    /// no date parsing or formatting.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }

            }


            public partial class ScheduleTDS1Json
            {
                /// <summary>
                /// The list is dropped when null. TotalTDSonSalaries is not derived from it here
                /// and is written even at 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                public long TotalTDSonSalaries { get; set; }

                public partial class TDSonSalaryJson
                {

                    /// <summary>
                    /// The employer block is dropped when null. IncChrgSal and TotalTDSSal are
                    /// always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
            }


            public partial class ScheduleTDS2Json
            {
                /// <summary>
                /// The list is dropped when null. TotalTDSonOthThanSals is stored as set and always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                public long TotalTDSonOthThanSals { get; set; }

                public partial class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// PANofOtherPerson and AadhaarOfOtherPerson are filtered separately, so an
                    /// entry can carry either, both or neither.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(this.PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string TANOfDeductor { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses &gt; 0 rather than != 0, so both 0 and a negative year such as -1 are
                    /// left out, while any positive year is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// In this schedule BroughtFwdTDSAmt, GrossAmount and AmtCarriedFwd are written
                    /// even at 0. TDS3onOthThanSalDtlsJson differs: it drops a zero
                    /// BroughtFwdTDSAmt and a zero GrossAmount.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// Dropped when null; the same member in the TDS3 entry behaves the same way.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(this.HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    public long AmtCarriedFwd { get; set; }
                }


            }


            public partial class ScheduleTDS3Json
            {
                /// <summary>
                /// The list is dropped when null. TotalTDS3OnOthThanSal is a stored, always-written
                /// total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }

                public long TotalTDS3OnOthThanSal { get; set; }

                public partial class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(this.PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no filter while AadhaarOfBuyerTenant does. An empty
                    /// PANOfBuyerTenant is therefore written as "", while an empty
                    /// AadhaarOfBuyerTenant is omitted.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (!string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                            return true;
                        else
                            return false;
                    }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Same rule as the TDS2 entry: a DeductedYr of 0 or below is left out.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// A zero brought-forward amount is dropped here but kept in the TDS2 entry.
                    /// Negative amounts are still written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// The same zero rule as BroughtFwdTDSAmt, which the TDS2 entry also does not
                    /// apply.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(this.HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no filter in either TDS schedule and is always written.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }


            }


            public partial class ScheduleTCSJson
            {
                /// <summary>
                /// The list is dropped when null. TotalSchTCS is stored as set and written even at
                /// 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }

                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    /// <summary>
                    /// The collector block is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtClaimedBySpouse { get; set; }
                    /// <summary>
                    /// Only AmtClaimedBySpouse is dropped at zero. TotalTCS and
                    /// AmtTCSClaimedThisYear are written even as 0.
                    /// </summary>
                    public bool ShouldSerializeAmtClaimedBySpouse()
                    {
                        if (this.AmtClaimedBySpouse != 0)
                            return true;
                        else
                            return false;
                    }
                }

            }


            public partial class VerificationJson
            {
                /// <summary>
                /// Declaration is dropped when null. Capacity has no rule, so an empty value is
                /// written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }

                /// <summary>
                /// Three strings with no filters, written whenever Declaration is not null.
                /// </summary>
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }


            public partial class TaxReturnPreparerJson
            {

                /// <summary>
                /// None of these members is filtered. ReImbFrmGov is written even at 0, and the
                /// strings follow the serializer settings when null.
                /// </summary>
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }

            }


            public partial class DeductSec48Json
            {
                /// <summary>
                /// Both EquityOrUnitSec94 classes below embed this cost block, so a change here
                /// alters both outputs.
                /// </summary>
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }

                /// <summary>
                /// TotalImproveCost is the only member of this block with a zero filter;
                /// AquisitCost, ImproveCost, ExpOnTrans and TotalDedn are written even at 0.
                /// Nothing here sums CostOfImprovementsDtls into either ImproveCost value.
                /// </summary>
                public long TotalImproveCost { get; set; }
                /// <summary>
                /// The test is written as == 0 returning false, which is equivalent to the != 0
                /// methods elsewhere.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (this.TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }

                /// <summary>
                /// Three states are possible: a null wrapper writes no key at all, a wrapper with a
                /// null list writes {}, and a wrapper with entries writes the array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }
                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                    public class CostOfImprovementsDtlsJson
                    {
                        /// <summary>
                        /// The lower-case name slno is written verbatim as the JSON key. On
                        /// reading, Json.NET's default name matching also accepts other casings.
                        /// </summary>
                        public int slno { get; set; }
                        public long ImproveCost { get; set; }
                        /// <summary>
                        /// A plain string with no date parsing or formatting applied.
                        /// </summary>
                        public string ImproveDate { get; set; }
                        public long CostOfImpIndex { get; set; }
                    }

                }

            }


            public partial class TrnsfImmblPrprtyJson
            {
                /// <summary>
                /// Dropped when the list is null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public partial class TrnsfImmblPrprtyDtlsJson
                {

                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The buyer's PAN and Aadhaar are filtered separately, so either can be
                    /// present without the other.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The JSON key is the property name spelled exactly as AaadhaarOfBuyer, and
                    /// the method below is found only through that same spelling. Changing one
                    /// without the other leaves the filter unattached.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The only floating-point member in these classes. Json.NET writes a whole
                    /// share such as 50 as 50.0.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// A long with no filter, so a missing pin is written as 0. This differs from
                    /// the filtered int PinCode of AddressALJson.
                    /// </summary>
                    public long PinCode { get; set; }


                }


            }

            public partial class EquityOrUnitSec94TypeJson
            {

                /// <summary>
                /// Every long in this class is always written, zeros included. DeductSec48 is
                /// dropped when null.
                /// </summary>
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                /// <summary>
                /// BalanceCG and CapgainonAssets are stored as set. No code here derives BalanceCG
                /// from FullConsideration and DeductSec48.TotalDedn.
                /// </summary>
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }

                public long CapgainonAssets { get; set; }
            }


            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {
                /// <summary>
                /// Shares the names FullConsideration, DeductSec48, BalanceCG and
                /// LossSec94of7Or94of8 with EquityOrUnitSec94TypeJson, so the shared
                /// DeductSec48Json serializes identically in both.
                /// </summary>
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
            }


        }
    }
}
