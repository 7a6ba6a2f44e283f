/*
 * Plain data classes, nested inside partial outer classes, that hold the amounts, dates, codes and
 * rates of one schedule and are turned to and from JSON by Newtonsoft Json.NET. The only behaviour
 * here is output control, by two means. NullValueHandling.Ignore attributes drop child objects and
 * lists that are null. Public ShouldSerializeX methods, which Json.NET finds by name and calls
 * before writing property X, drop empty strings and zero amounts. Money figures are long whole
 * numbers, treaty rates are double and dates are plain strings with no parsing or format check.
 * Totals are stored values beside their detail rows, and no member shown computes one from the
 * other.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        //ITRJson
        public partial class ITRJson
        {
            //ScheduleCGFor23
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    
                    public partial class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// Stored totals for the land and building block. Because long defaults to
                        /// 0 and these have no ShouldSerialize method, an unset total is written as
                        /// 0 rather than left out.
                        /// </summary>
                        public long TotalLTCGImmblPrprtyBE { get; set; }
                        public long TotalLTCGImmblPrprtyAE { get; set; }
                        public long TotalExcessTax { get; set; }
                        /// <summary>
                        /// One detail row for a sale of land or building. It is nested, so outside
                        /// code names it as SaleofLandBuildJson.SaleofLandBuildDtlsJson.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// Dates are kept as raw strings. Whatever text is assigned is written
                            /// out unchanged; nothing here checks its format.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Json.NET calls this by naming convention before it writes
                            /// DateofPurchase. For example, null or "" returns false and the key is
                            /// left out, while any other string, even " ", returns true and is
                            /// written.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase)) return false;
                                else return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale)) return false;
                                else return true;
                            }
                            /// <summary>
                            /// The valuation and the consideration figure below are independent
                            /// inputs. Nothing in this class picks the larger one or ties either of
                            /// them to FullConsideration.
                            /// </summary>
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            /// <summary>
                            /// Raw and indexed acquisition cost are kept as two separate fields.
                            /// Code that fills one must set the other itself, because no index is
                            /// applied here.
                            /// </summary>
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            /// <summary>
                            /// Groups the improvement rows with two stored totals. TotalImprovecost
                            /// and TotalindexImprovecost are not summed from CostOfImprovementsDtls
                            /// here, so any edit to the list has to update them as well.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// This list has no NullValueHandling attribute. Whether a null
                                /// list is written as null or left out therefore depends on the
                                /// serializer settings in use.
                                /// </summary>
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The row number is Int32, unlike the long amounts beside it.
                                    /// Values above int.MaxValue cannot be held, and a JSON number
                                    /// outside that range fails to deserialize into it.
                                    /// </summary>
                                    public Int32 slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    /// <summary>
                                    /// The improvement date has no ShouldSerialize method, unlike
                                    /// the sale row's dates.
                                    /// </summary>
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                } //CostOfImprovementsDtlsJson
                                public long TotalImprovecost { get; set; }
                                public long TotalindexImprovecost { get; set; }
                            } // CostOfImprovementsJson

                            /// <summary>
                            /// With Ignore, a null CostOfImprovements is left out of the output
                            /// entirely. When reading, a JSON null or a missing key leaves the
                            /// property null, so consumers must null-check before using its list or
                            /// totals.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// Each deduction and each balance is held twice, as a plain field and
                            /// a "ForEiB" field. The pairs are independent longs, so changing one
                            /// never updates its partner.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long TotalDednForEiB { get; set; }
                            public long Balance { get; set; }
                            public long BalanceForEiB { get; set; }
                            
                            /// <summary>
                            /// Exemption details are optional and omitted when null.
                            /// ExemptionOrDednUs54SaleLandTypeJson carries its own grand total next
                            /// to its list.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            /// <summary>
                            /// These gain figures are stored as given. The class does not derive
                            /// them from Balance minus exemptions.
                            /// </summary>
                            public long LTCGonImmvblPrprty { get; set; }
                            public long LTCGonImmvblPrprtyBE { get; set; }
                            /// <summary>
                            /// Tax and excess amounts are stored values. Their relation to the BE
                            /// totals on the parent class is not enforced anywhere in this class.
                            /// </summary>
                            public long TaxSec1121aiiB { get; set; }
                            public long TaxSec1121a { get; set; }
                            public long ExcessAmtSec1121a { get; set; }
                            /// <summary>
                            /// The attribute makes the DeductSec48 block optional in output.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            
                            /// <summary>
                            /// TrnsfImmblPrprty is left out when null and comes back null when
                            /// absent from the input.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        }// SaleofLandBuildDtlsJson
                        
                    }// SaleofLandBuildJson


                    /// <summary>
                    /// Share or unit sale figures. The four consideration parts and
                    /// FullConsideration are separate fields, so FullConsideration is not computed
                    /// from them.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Here DeductSec48 carries the Ignore attribute. The Debn112 variants
                        /// below declare it without one.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        /// <summary>
                        /// BalanceCG, DeductionUs54F and CapgainonAssets form a chain of stored
                        /// figures. No subtraction is performed here, so the three must be kept
                        /// consistent by whoever sets them.
                        /// </summary>
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// A slimmer form of EquityOrUnitSec54TypeJson without the four consideration
                    /// parts. Its DeductSec48 has no NullValueHandling attribute, so a null there
                    /// follows the serializer settings.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// The _BE form swaps in DeductSec48_1121_BEJson and adds "ForExcess" copies of
                    /// the balance and gain. It also adds three tax amounts, all stored rather than
                    /// calculated.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112_BEJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48_1121_BEJson DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalanceCGForExcess { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsForExcess { get; set; }
                        /// <summary>
                        /// The underscore-suffixed names, such as Tax_S1121_20, appear in JSON
                        /// exactly as written, because no JsonProperty name overrides them.
                        /// </summary>
                        public long Tax_S1121_20 { get; set; }
                        public long Tax_S1121P_10 { get; set; }
                        public long ExcessTax { get; set; }

                    }


                    /// <summary>
                    /// Holds a section code string and two detail blocks of different types.
                    /// Proviso112Applicabledtls_BE uses the richer
                    /// EquityOrUnitSec54TypeDebn112_BEJson, and Proviso112Applicabledtls uses the
                    /// plain one.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112_BEJson Proviso112Applicabledtls_BE { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }

                        /// <summary>
                        /// This CapgainonAssets sits beside the detail blocks, not inside them. It
                        /// is not summed from them here.
                        /// </summary>
                        public long CapgainonAssets { get; set; }
                    }


                    /// <summary>
                    /// Same shape as Proviso112ApplicableJson, except that here both detail
                    /// properties use the plain EquityOrUnitSec54TypeDebn112Json. This variant
                    /// therefore has no ForExcess or tax fields, and editing one class does not
                    /// change the other.
                    /// </summary>
                    public class Proviso112Applicable_115ACAJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls_BE { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }

                        public long CapgainonAssets { get; set; }
                    }



                    /// <summary>
                    /// Each figure comes as a triple: an overall value plus TransferBE and
                    /// TransferAE values. The class does not require the two parts to add up to the
                    /// overall value.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long BalanceCGTransferBE { get; set; }
                        public long BalanceCGTransferAE { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long DeductionUs54FBE { get; set; }
                        public long DeductionUs54FAE { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsTransferBE { get; set; }
                        public long CapgainonAssetsTransferAE { get; set; }
                    }



                    /// <summary>
                    /// Each of the three figures comes in four fields: plain, TransferBEListDb,
                    /// TransferBE and TransferAE. All twelve are independent longs and default to
                    /// 0.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long LTCGWithoutBenefitTransferBEListDb { get; set; }
                        public long LTCGWithoutBenefitTransferBE { get; set; }
                        public long LTCGWithoutBenefitTransferAE { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long DeductionUs54FTransferBEListDb { get; set; }
                        public long DeductionUs54FTransferBE { get; set; }
                        public long DeductionUs54FTransferAE { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalanceCGTransferBEListDb { get; set; }
                        public long BalanceCGTransferBE { get; set; }
                        public long BalanceCGTransferAE { get; set; }

                    }

                    /// <summary>
                    /// Two optional row lists and a stored total. Each list is left out when null,
                    /// and TotalNRIOnSec112and115 is written even when both lists are absent.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }
                        public long TotalNRIOnSec112and115 { get; set; }

                        /// <summary>
                        /// One row per section code, holding a _BE block and an _AE block of
                        /// separate types. Neither block has a NullValueHandling attribute.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                            public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                        }

                        /// <summary>
                        /// The 115AD row is flat. Consideration parts, deduction block and gain all
                        /// sit on the row itself, unlike the split _BE/_AE row above.
                        /// </summary>
                        public class NRIOnSec115ADDtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }


                    /// <summary>
                    /// The _BE and _AE classes below have matching property lists and JSON keys.
                    /// They are still distinct types, each with its own nested DeductSec48 class,
                    /// so a field added to one must be added to the other by hand.
                    /// </summary>
                    public class NRIOnSec112and115Dtls_BEJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DeductSec48BEJson DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                        /// <summary>
                        /// The nested cost breakdown. TotalDedn is a stored field, not the sum of
                        /// the three costs.
                        /// </summary>
                        public class DeductSec48BEJson
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                    }

                    public class NRIOnSec112and115Dtls_AEJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DeductSec48AEJson DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                        /// <summary>
                        /// Same fields as DeductSec48BEJson but a separate type. The two are not
                        /// interchangeable in C#, although their JSON has the same shape.
                        /// </summary>
                        public class DeductSec48AEJson
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                    }


                    /// <summary>
                    /// Foreign-asset figures as three triples of overall, BE and AE values.
                    /// Deductions and balances are not derived from the sale amount.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long SaleonSpecAssetTransferBE { get; set; }
                        public long SaleonSpecAssetTransferAE { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long DednSpecAssetus115BE { get; set; }
                        public long DednSpecAssetus115AE { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long BalonSpeciAssetTransferBE { get; set; }
                        public long BalonSpeciAssetTransferAE { get; set; }
                    }

                    /// <summary>
                    /// Wraps an optional list of rows. The list is left out when null, and an empty
                    /// list is written as [].
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            /// <summary>
                            /// An expanded auto-property that behaves the same as the one-line {
                            /// get; set; } form used elsewhere.
                            /// </summary>
                            public string YrInWhichAssetAcq
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// Leaves YrInWhichAssetAcq out when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) return true;
                                else return false;
                            }
                            public long AmtUtilized
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// Leaves AmtUtilized out only when it equals 0. For example, 0 drops
                            /// the key, while 5000 or -1 is written. AmtUnutilized below has no
                            /// such method, so its 0 is always written.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0) return true;
                                else return false;
                            }
                            public long AmtUnutilized { get; set; }
                            public string DateofWithdrawalBE
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// Leaves DateofWithdrawalBE out when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeDateofWithdrawalBE()
                            {
                                if (!string.IsNullOrEmpty(DateofWithdrawalBE)) return true;
                                else return false;
                            }
                        }
                    }

                    /// <summary>
                    /// Optional list of treaty rows, left out when null.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                        public class NRIDTAADtlsJson
                        {
                            /// <summary>
                            /// Country, article and section fields are free strings with no
                            /// validation.
                            /// </summary>
                            public long DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// The three rates are doubles stored independently. ApplicableRate is
                            /// not chosen here from RateAsPerTreaty and RateAsPerITAct, so the
                            /// caller sets it.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                    }

                    /// <summary>
                    /// Exemption rows with a stored grand total. ExemptionGrandTotal is not summed
                    /// from ExemptionAmount here.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        // For Exemption U/s 54/54F/54GA or other Under New Regime in case of Sale of Land or Building - Details
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            /// <summary>
                            /// Each row pairs a free-text section code with a long amount.
                            /// Duplicate codes are not merged or rejected.
                            /// </summary>
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        } //ExemptionOrDednUs54DtlsJson
                        public long ExemptionGrandTotal { get; set; }

                    } // ExemptionOrDednUs54SaleLandTypeJson

                }
                /// <summary>
                /// Groups several optional claim lists, each left out when null, plus one stored
                /// total. DeducClaimDtlsUs54 and DeducClaimDtlsUs54F share the row type
                /// DeducClaimDtls54n54FJson.
                /// </summary>
                public class DeducClaimInfoJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    // Details of Deductions U/s 54 claimed
                    public class DeducClaimDtls54n54FJson
                    {
                        /// <summary>
                        /// DateofTransfer has no ShouldSerialize method, unlike the other date
                        /// strings in this row.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Zero amounts and empty strings in this row are dropped by the
                        /// ShouldSerialize methods that follow. For example, a row with only a
                        /// purchase date and cost set writes DateofTransfer, CostofNewResHouse,
                        /// DateofPurchase and AmtDeducted.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse!=0) return true;
                            else return false;
                        }
                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// AmtDeposited is left out only when it equals 0.
                        /// </summary>
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited!=0) return true;
                            else
                                return false;
                        }
                        public string DepositDate { get; set; }

                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }

                        /// <summary>
                        /// AccountNo and IFSC are plain strings. Each is left out when null or "".
                        /// </summary>
                        public string AccountNo { get; set; }


                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }

                        public string IFSC { get; set; }


                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }

                        /// <summary>
                        /// AmtDeducted has no ShouldSerialize method, so it is always written, even
                        /// as 0.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    } // DeducClaimDtls54n54FJson
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    // Details of Deductions U/s 54B claimed
                    public class DeducClaimDtls54BJson
                    {
                        /// <summary>
                        /// Follows the same omission pattern as DeducClaimDtls54n54FJson: zero
                        /// amounts and empty strings are dropped, except DateofTransfer and
                        /// AmtDeducted.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }

                        /// <summary>
                        /// Drops CostofNewAgriLand when it is 0.
                        /// </summary>
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand!=0) return true;
                            else return false;
                        }
                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) return true;
                            else return false;
                        }

                        public string DepositDate { get; set; }


                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }


                        public string AccountNo { get; set; }


                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }

                        public string IFSC { get; set; }


                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }

                        /// <summary>
                        /// AmtDeposited is declared after the account fields here, unlike in
                        /// DeducClaimDtls54n54FJson. That ordering difference is only in the
                        /// declarations.
                        /// </summary>
                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited!=0) return true;
                            else return false;
                        }

                        public long AmtDeducted { get; set; }
                    } // DeducClaimDtls54BJson
                    /// <summary>
                    /// Optional list, left out when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    // Details of Sec 54EC/54EE/115F Investments claimed
                    public class DeducClaimDtls54ECn115FJson
                    {

                        /// <summary>
                        /// DateofTransfer has no omission method. AmtInvested and DateofInvestment
                        /// are dropped when 0 or empty.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }

                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested!=0) return true;
                            else return false;
                        }

                        public string DateofInvestment { get; set; }

                        /// <summary>
                        /// Same test as the others, written with the branches swapped. It returns
                        /// false for null or "" and true otherwise.
                        /// </summary>
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (string.IsNullOrEmpty(DateofInvestment)) return false;
                            else return true;
                        }


                        public long AmtDeducted { get; set; }
                    } // DeducClaimDtls54ECn115FJson inner class
                    /// <summary>
                    /// Reuses DeducClaimDtls54n54FJson, so any change to that class alters both the
                    /// DeducClaimDtlsUs54 and DeducClaimDtlsUs54F rows.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    // Details of Deductions U/s 54F claimed
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    // Details of deductions claimed U/s 115F
                    public class DeducClaimDtls115FJson
                    {
                        /// <summary>
                        /// The same four fields as DeducClaimDtls54ECn115FJson but with no
                        /// ShouldSerialize methods. A zero AmtInvested or an empty DateofInvestment
                        /// is therefore still written here.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    } // DeducClaimDtls115FJson
                    /// <summary>
                    /// TotDeductClaim is stored, not summed from the lists above, and is written
                    /// even when every list is null.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                } // DeducClaimInfoJson

                // To capture the details of Losses in current year and Losses set off in current year
                public partial class CurrYrLossesJson
                {
                    /// <summary>
                    /// Each set-off block in CurrYrLossesJson is optional and left out when null. A
                    /// block missing from the input JSON stays null, so readers must null-check
                    /// every block.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public class InLossSetOffJson
                    {
                        /// <summary>
                        /// Set-off amounts, one long per rate bucket, each defaulting to 0. Nothing
                        /// here checks them against the income blocks below.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        // Amount of Loss set off in current year : For Sec 112/112A(10%), 112/112A(12.5) and Sec 112A(20%) capital gains:
                        public long LtclSetOff10Per { get; set; }

                        /// <summary>
                        /// The underscore in LtclSetOff12_5Per is part of the JSON key as written.
                        /// </summary>
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg15PerJson InStcg15Per { get; set; }
                    /// <summary>
                    /// Holds income, set-offs drawn from the other short-term buckets and the
                    /// bucket's capital gain. The set-off fields declared here name the 20, 30,
                    /// applicable-rate and DTAA buckets, but not the 15 bucket itself.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        // Amount of current year income after set off Current year Capital losses: For Sec 111A/115AD capital gains
                        public long CurrYearIncome { get; set; }

                        /// <summary>
                        /// Each set-off is stored as given. CurrYearIncome is not computed here
                        /// from CurrYrCapGain minus these set-offs.
                        /// </summary>
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        // Applicable Current year's Capital Gains:
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// The InStcg20PerJson type is partial. The properties declared here are income
                    /// and a set-off taken from the 15 bucket.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg20PerJson InStcg20Per { get; set; }
                    public partial class InStcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                    }

                    /// <summary>
                    /// The remaining rate blocks follow the same pattern: optional, left out when
                    /// null, and null after reading JSON that lacks them.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    
                    /// <summary>
                    /// The long-term blocks sit alongside the short-term ones, each in its own
                    /// nullable property.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    
                    /// <summary>
                    /// Total and remaining-loss blocks are stored objects like the others. They are
                    /// not rebuilt from the per-rate blocks in this class.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    
                }// CurrYrLossesJson
            } // ScheduleCGFor23
        } // ITRJson
    } // ITR2_25MainJson
}
