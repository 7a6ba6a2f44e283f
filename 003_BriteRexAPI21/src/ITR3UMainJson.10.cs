/*
 * Plain data classes that Newtonsoft.Json turns into a nested JSON document and reads back, with
 * each nested class giving the shape of one JSON object and each property name becoming its key.
 * Amounts are whole numbers held as long, and some shares and rates are float. Optional parts are
 * kept out of the output in two ways: a JsonProperty attribute with NullValueHandling.Ignore drops
 * a null object or list, and a public ShouldSerializeX method, which Json.NET finds by name, drops
 * the scalar X. No totals are computed here, so whatever fills these objects must keep totals and
 * parts consistent.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {
            public partial class PartB_TTIJson
            {
                public partial class ComputationOfTaxLiabilityJson
                {
                    public partial class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        /// <summary>
                        /// TotTaxRelief is a stored value, not derived: nothing here keeps it equal
                        /// to Section90 plus Section91, so the code that fills the object must set
                        /// it.
                        /// </summary>
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// None of the five amounts has a ShouldSerialize method, so each one is
                    /// written even when it is zero, for example "IntrstPayUs234A": 0.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        /// <summary>
                        /// TotalIntrstPay is stored, not summed from the four fields above it.
                        /// </summary>
                        public long TotalIntrstPay { get; set; }
                    }
                    /// <summary>
                    /// Both amounts are written as 0 when unset, because nothing here suppresses
                    /// them.
                    /// </summary>
                    public class GrossTaxPayJSon
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                    }
                }

                public class TaxPaidJson
                {
                    
                    /// <summary>
                    /// This property has no NullValueHandling attribute, unlike BankAccountDtls
                    /// below, so under default serializer settings a null TaxesPaid is written as
                    /// "TaxesPaid": null rather than left out.
                    /// </summary>
                    public PartB_TTIJson.TaxPaidJson.TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }

                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is stored, not computed from the four payment amounts.
                        /// </summary>
                        public long TotalTaxesPaid { get; set; }
                    }

                }

                public class RefundJSon
                {
                    public long RefundDue { get; set; }
                    /// <summary>
                    /// A null BankAccountDtls drops the key, while RefundDue is written even when
                    /// it is 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                    public PartB_TTIJson.RefundJSon.BankAccountDtlsJson BankAccountDtls { get; set; }


                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// BankDtlsFlag is a free string, and nothing here checks its value against
                        /// the two lists below.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// A null list drops the key, but an empty list is still written as
                        /// "AddtnlBankDetails": []. Callers that want the key gone must leave the
                        /// list null.
                        /// </summary>
                        [JsonProperty(NullValueHandling =
                         NullValueHandling.Ignore)]
                        public List<PartB_TTIJson.RefundJSon.BankAccountDtlsJson.AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// This uses the same rule as AddtnlBankDetails: null is omitted and an
                        /// empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling =
                         NullValueHandling.Ignore)]
                        public List<PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        /// <summary>
                        /// These string fields have no attributes, so a null field is written as
                        /// JSON null and "" as an empty string.
                        /// </summary>
                        public class AddtnlBankDetailsJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// UseForRefund is a string, not a bool, so whatever text the caller
                            /// sets is written as it stands.
                            /// </summary>
                            public string UseForRefund { get; set; }
                        }

                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }

                }
            }

            
            /// <summary>
            /// All three fields are always part of the object: ReImbFrmGov is written as 0 when
            /// unset, and null strings are written as null.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            public class ScheduleITJson
            {
                /// <summary>
                /// A null TaxPayment list drops the key. TotalTaxPayments is still written, and it
                /// is not summed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.ScheduleITJson.TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a plain string, so the serializer writes it exactly as given and
                    /// applies no date formatting or parsing.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET calls this method before writing PaymentType and skips the key when
                    /// it returns false, which happens for null or "". A single space is not empty
                    /// under IsNullOrEmpty, so " " is still written. Deserialization ignores these
                    /// methods, so a missing key leaves the property null.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (String.IsNullOrEmpty(this.PaymentType)) return false; else return true; }

                }
            }

            

            public class ScheduleTDS1Json 
            {
                /// <summary>
                /// A null TDSonSalary list is omitted. TotalTDSonSalaries is written regardless and
                /// is not computed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.ScheduleTDS1Json.TDSonSalaryJson > TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }


                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// EmployerOrDeductorOrCollectDetl has no null handling, so a null value is
                    /// written as JSON null. TCSJson uses the same type.
                    /// </summary>
                    public ITR3UMainJson.ITRJSon.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }

                }
            }

            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// A PAN that is null or "" is left out of the output entirely.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(this.PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// The Aadhaar here is a long tested against zero, while the TDS3 entry stores
                    /// it as a string tested for empty. With 0 the key is dropped here, and with ""
                    /// it is dropped there.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (this.AadhaarOfOtherPerson != 0) return true; else return false; }
                    public string TANOfDeductor { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// A DeductedYr of 0 is omitted. Any other value, including a negative one, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (this.DeductedYr != 0) return true; else return false; }
                    /// <summary>
                    /// This BroughtFwdTDSAmt has no ShouldSerialize method, so 0 is written. The
                    /// TDS3 and TCS entries drop it at 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// TaxDeductCreditDtls is written as null when unset, because no
                    /// NullValueHandling attribute is present. Its own amounts follow their
                    /// ShouldSerialize rules.
                    /// </summary>
                    public ITR3UMainJson.ITRJSon.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount() { if (this.GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(this.HeadOfIncome)) return false; else return true; }
                    /// <summary>
                    /// AmtCarriedFwd is always written, including 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }
            }

            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }

                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(this.PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// In this entry Aadhaar is a string and is omitted only when null or "".
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (String.IsNullOrEmpty(this.AadhaarOfOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method, unlike the PAN and Aadhaar
                    /// fields around it, so null is written as JSON null and "" is written as "".
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant() { if (String.IsNullOrEmpty(this.AadhaarOfBuyerTenant)) return false; else return true; }
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (this.DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Here a BroughtFwdTDSAmt of 0 is omitted. The TDS2 entry writes it.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (this.BroughtFwdTDSAmt != 0) return true; else return false; }
                    public ITR3UMainJson.ITRJSon.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount() { if (this.GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(this.HeadOfIncome)) return false; else return true; }
                    public long AmtCarriedFwd { get; set; }

                }
            }

            /// <summary>
            /// A null TCS list drops the key. TotalSchTCS is a stored total.
            /// </summary>
            public class ScheduleTCSJson 
            {
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.ScheduleTCSJson.TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    public ITR3UMainJson.ITRJSon.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    /// <summary>
                    /// DeductedYr is a string in this entry but a long in the TDS2 and TDS3
                    /// entries, so here the key is dropped on null or "" rather than on 0.
                    /// </summary>
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (String.IsNullOrEmpty(this.DeductedYr)) return false; else return true; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (this.BroughtFwdTDSAmt != 0) return true; else return false; }
                    public long TotalTCS { get; set; }
                    /// <summary>
                    /// With TotalTCS at 0 the key is left out, but AmtTCSClaimedThisYear and
                    /// AmtCarriedFwd below are written even at 0.
                    /// </summary>
                    public bool ShouldSerializeTotalTCS() { if (this.TotalTCS != 0) return true; else return false; }
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }

            public class VerificationJSon
            {
                
                /// <summary>
                /// A null Declaration is written as "Declaration": null, since it has no
                /// NullValueHandling attribute.
                /// </summary>
                public VerificationJSon.DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }

                public class DeclarationJSon
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }

            }


            /// <summary>
            /// Unlike AddressDetailJson, this address has no ShouldSerializePinCode, so a PinCode
            /// of 0 is written as 0.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }


            public class OthersIncJson
            {
                /// <summary>
                /// No null handling is set, so a null list is written as "OthersIncDtls": null
                /// instead of being omitted.
                /// </summary>
                public List<ITR3UMainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }

                }

            }

            /// <summary>
            /// The JSON key is OthersIncDtls, the same as in OthersIncJson, but the element type
            /// differs: its items carry NatureDesc and may omit OthNatOfInc.
            /// </summary>
            public class OthersIncDtlsExemptJson 
            {
                public List<ITR3UMainJson.ITRJSon.OthersIncDtlsExemptJson.OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// OthNatOfInc is dropped when null or "". NatureDesc and OthAmount are written
                    /// in every case.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc() { if (String.IsNullOrEmpty(this.OthNatOfInc)) return false; else return true; }
                    public long OthAmount { get; set; }
                }

            }

            public class UnutilizedCgJson 
            {
                /// <summary>
                /// A null list drops the key, and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }

                }

            }

            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public List<ITR3UMainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The test is negated compared with the other ShouldSerialize methods, but the
                    /// result is the same: a PAN that is null or "" is omitted.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer() { if (!String.IsNullOrEmpty(this.PANofBuyer)) return true; else return false; }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!String.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true; else return false; }
                    /// <summary>
                    /// PercentageShare is a float, so it holds fractional shares with about seven
                    /// significant digits, unlike the long amounts.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// The initializer sets "91" when the object is constructed. A new object
                    /// therefore writes "91" unless it is overwritten, and on deserialization a
                    /// missing CountryCode key leaves "91" in place. Assigning null replaces it,
                    /// and null is then written.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }

            }

            public class NRICgDTAAJson 
            {
                /// <summary>
                /// NRIDTAADtls has no null handling, so a null list is written as JSON null.
                /// </summary>
                public List<ITR3UMainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                

                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are floats set
                    /// independently. Nothing here derives ApplicableRate from the other two.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }

            }

            public class EquityOrUnitSec94TypeMFonSTTJson 
            {
                public long FullConsideration { get; set; }
                /// <summary>
                /// DeductSec48 is omitted when null. The other amounts are always written.
                /// </summary>
                [JsonProperty(NullValueHandling =
                     NullValueHandling.Ignore)]
                public ITR3UMainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }
                /// <summary>
                /// BalanceCG and CapgainonAssets are stored values, not computed from
                /// FullConsideration and the Section 48 deduction.
                /// </summary>
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// TotalDedn is stored, not summed from the three cost fields, so the filling code must
            /// keep it consistent.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            public class Sch80DeductAmtDtlsJson 
            {
                public long DeductAmountSec80 { get; set; }
                
            }

            /// <summary>
            /// DaterangeJSon and DateRangeTypeOSJson differ only in their second property name,
            /// Upto15Of9 here and Up16Of6To15Of9 there. Keys come from property names, so the two
            /// write different JSON and cannot be swapped.
            /// </summary>
            public class DaterangeJSon
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Every bucket is written, including those at 0.
            /// </summary>
            public class DateRangeTypeOSJson 
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }


            /// <summary>
            /// TotExciseCustomsVAT is a stored total. Nothing here adds up the nine duty and tax
            /// fields.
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
            /// TDSonSalaryJson and TCSJson both use this type. Both fields are written in every
            /// case, with null strings written as JSON null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

            /// <summary>
            /// Both the TDS2 and TDS3 entries use this type. Five of its six amounts are dropped at
            /// 0, but TaxClaimedOwnHands has no ShouldSerialize method. So an object with every
            /// amount at 0 and both strings null serializes to {"TaxClaimedOwnHands":0}.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public bool ShouldSerializeTaxDeductedOwnHands() { if (this.TaxDeductedOwnHands != 0) return true; else return false;}
                public long TaxDeductedIncome { get; set; }
                public bool ShouldSerializeTaxDeductedIncome() { if (this.TaxDeductedIncome != 0) return true; else return false;}
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (this.TaxDeductedTDS != 0) return true; else return false; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public bool ShouldSerializeTaxClaimedIncome() { if (this.TaxClaimedIncome != 0) return true; else return false; }
                public long TaxClaimedTDS { get; set; }
                public bool ShouldSerializeTaxClaimedTDS() { if (this.TaxClaimedTDS != 0) return true; else return false; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The PAN and Aadhaar of the spouse or other person are omitted when null or "",
                /// so they appear only when set.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (String.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (String.IsNullOrEmpty(this.SpouseOthPrsnAadhaar)) return false; else return true; }
            }

            /// <summary>
            /// PinCode is dropped at 0 and ZipCode is dropped when null or "". With PinCode 0 and
            /// ZipCode "" neither key appears, and with both set both keys appear, because nothing
            /// here makes them exclusive.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode() { if (this.PinCode == 0) return false; else return true; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
            }

            /// <summary>
            /// This type has the same PinCode and ZipCode rules as AddressDetailJson, plus a
            /// CountryCode that has no default and no ShouldSerialize method, so an unset
            /// CountryCode is written as null.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode() { if (this.PinCode == 0) return false; else return true; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
            }

            /// <summary>
            /// SpeculativeIncJSon and SpecifiedIncJSon below have identical properties but are
            /// separate types. IncOfCurYrAfterSetOff is stored, not computed from the income and
            /// set-off fields.
            /// </summary>
            public class SpeculativeIncJSon 
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

        }
    }
}
