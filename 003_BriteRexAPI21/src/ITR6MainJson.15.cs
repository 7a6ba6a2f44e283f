/*
 * Defines plain data types that hold return figures for JSON serialization with Newtonsoft.Json,
 * grouped by schedule: assets and liabilities rows, deductions, capital gains, GST turnover,
 * income and tax computation, taxes paid, TDS and TCS, refund bank details, verification, duty
 * breakdowns and treaty relief. Outer types hold nested objects or lists of row objects, so
 * serializing the top object walks down through each property. Two mechanisms decide whether a key
 * appears: JsonProperty with NullValueHandling.Ignore drops null nested objects and lists, and
 * ShouldSerializeX methods drop zero numbers and null or empty strings. No member reads another,
 * so properties can be set in any order, and every total is stored exactly as given rather than
 * computed here.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Linq;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        #region Class

        public partial class ITRJSon
        {
            #region Schedule AL

            public partial class ScheduleALJSon
            {
                #region Asset / Liabilities - Unlisted company

                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    #region DtlsCapitalContributionOthEntityUCJson -- Mandatory Space filler

                    public partial class DtlsCapitalContributionOthEntityUCJson
                    {
                        /// <summary>
                        /// Explicit public parameterless constructor with an empty body; it gives
                        /// Newtonsoft.Json a constructor to use when creating the object, and since
                        /// it sets nothing, any member keeps its default value.
                        /// </summary>
                        public DtlsCapitalContributionOthEntityUCJson()
                        {
                        }
                    }

                    #endregion

                    #region Other Securities(held other than as stock-in-trade) (`)(Schedule UA)

                    /// <summary>
                    /// One row of the securities table, covering the opening holding, securities
                    /// acquired and transferred during the year, and the closing holding, each as a
                    /// count plus amounts. The opening and closing fields have no ShouldSerialize
                    /// method, so they are always written, even as 0. The in-year fields are
                    /// written only when set.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        /// <summary>
                        /// 1: Zero Coupon Bonds 
                        /// 2: Deep Discount Bonds 
                        /// 3: Any other Security issued at a deep discount by a company with the right to obtain shares of any company/banking company/institution 
                        /// 4: Other convertible Securities 
                        /// 5: Other than debentures / bonds 
                        /// 99: Others
                        /// </summary>
                        public string SecuritiesType { get; set; }
                        /// <summary>
                        /// Free-text companion to SecuritiesType. No code links it to the type
                        /// code, so it is written whenever it holds text, whatever SecuritiesType
                        /// says.
                        /// </summary>
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name (ShouldSerialize plus the
                        /// property name) and leaves the key out when it returns false. A null or
                        /// "" value is dropped. A string of spaces is not empty to
                        /// String.IsNullOrEmpty, so " " is still written.
                        /// </summary>
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            if (String.IsNullOrEmpty(SecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// 1: Listed Security; 2: Unlisted Security
                        /// </summary>
                        public string ListedUnlistedFlag { get; set; }
                        /// <summary>
                        /// Opening count and cost are always written, so a holder with no opening
                        /// stock still produces "OpenBalNumberOfSecurities": 0.
                        /// </summary>
                        public long OpenBalNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Cost is a double, so fractional amounts are kept here, unlike the long
                        /// price fields further down.
                        /// </summary>
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Zero is treated as "nothing acquired this year". With
                        /// ShrsAcqNumberOfSecurities = 0 the method returns false and the key is
                        /// absent. With 250 it returns true and 250 is written. A negative count is
                        /// not zero, so it is written too.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if (ShrsAcqNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Kept as a string, so no date format is checked or applied here, and
                        /// whatever text is set is written unchanged.
                        /// </summary>
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// Same rule as the other string checks: null or empty leaves the key out.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (String.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A double compared with 0: both 0.0 and -0.0 equal 0 and are dropped,
                        /// while 0.01 is written.
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Issue price is a long while face value above is a double, so this field
                        /// holds only whole amounts. Zero counts as unset and is left out.
                        /// </summary>
                        public long IssuePriceSecurity { get; set; }
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            if (IssuePriceSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Also a long and also dropped at 0, so a row may carry issue price,
                        /// purchase price, both or neither, and nothing here requires either.
                        /// </summary>
                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            if (PurchasePricePerSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Count transferred in the year, omitted when 0. A row with no sales
                        /// carries neither this key nor SaleConsideration, provided both are 0.
                        /// </summary>
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (ShrsTrsNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Sale amount is a long, so fractions cannot be held. It is dropped when 0
                        /// independently of the transferred count.
                        /// </summary>
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Closing figures are not derived from the opening, acquired and
                        /// transferred fields. For example, 100 opening + 50 acquired − 30
                        /// transferred gives 120 here only if the caller stores 120.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    #endregion

                    #region Shares and securities - (c) Unlisted equity shares in other company (other than shares of subsidiaries)

                    /// <summary>
                    /// Row for unlisted equity shares in another company, with CompanyName and PAN
                    /// followed by the same opening, acquired, transferred and closing columns as
                    /// the securities row, counted in shares. Here opening cost is a long and issue
                    /// price a double, the reverse of the securities row, so the two row types do
                    /// not match field for field.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        /// <summary>
                        /// CompanyName and PAN have no ShouldSerialize method or JsonProperty
                        /// setting, so under default serializer settings a null here is written as
                        /// a JSON null rather than omitted.
                        /// </summary>
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// OpenBalAcquisitionCost is a long while ClBalAcquisitionCost is a double,
                        /// so opening cost holds whole amounts only.
                        /// </summary>
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// Dropped when 0, like the other in-year fields. The opening and closing
                        /// counts are always written.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            if (ShrsAcqNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Free text, written unchanged when non-empty and left out when null or
                        /// empty.
                        /// </summary>
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (String.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// 0.0 and -0.0 both compare equal to 0 and drop the key.
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Issue price per share is a double here, checked against 0 the same way
                        /// as face value.
                        /// </summary>
                        public double IssuePricePerShare { get; set; }
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            if (IssuePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Purchase price per share stays a long, so it holds whole amounts only,
                        /// and 0 leaves the key out.
                        /// </summary>
                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            if (PurchasePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Transferred count and sale amount are checked separately, so a row with
                        /// shares transferred but SaleConsideration 0 writes only the count.
                        /// </summary>
                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (ShrsTrsNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Closing count and cost are always written and are not computed from the
                        /// columns above.
                        /// </summary>
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    #endregion

                    #region DtlsListedEquitySharesUCJson

                    /// <summary>
                    /// Shares and securities - (a) Listed equity share in India
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        /// <summary>
                        /// Listed share rows pair each count with a share type string. None of the
                        /// four counts (long) or four amounts (double) has a ShouldSerialize
                        /// method, so all eight are always written, even when 0.
                        /// </summary>
                        public long OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// OpenBalShareType is the one share type without a ShouldSerialize method,
                        /// so it is written even when null or empty. The three other share types
                        /// are dropped in that case.
                        /// </summary>
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// Only the type key is conditional. With ShrsAcqNumberOfShares = 0 and
                        /// ShrsAcqShareType = null, the output still has "ShrsAcqNumberOfShares": 0
                        /// but no type key.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            if (String.IsNullOrEmpty(ShrsAcqShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        /// <summary>
                        /// Transferred share type follows the same null-or-empty rule,
                        /// independently of ShrsTrsNumberOfShares.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            if (String.IsNullOrEmpty(ShrsTrsShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        /// <summary>
                        /// Closing share type is dropped when null or empty, while
                        /// ClBalNumberOfShares and ClBalAcquisitionCost are still written.
                        /// </summary>
                        public bool ShouldSerializeClBalShareType()
                        {
                            if (String.IsNullOrEmpty(ClBalShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    #endregion

                    #region Immovable Assets - Buildings and lands appurtenant thereto being house property not consisting of any residential unit

                    /// <summary>
                    /// Non-residential building or land row with address, PinCode, acquisition date
                    /// and cost, and purpose. Every member is written on each serialization, since
                    /// none has a ShouldSerialize method or JsonProperty setting.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is an int here but a long in the residential row below. Both are
                        /// written as JSON numbers, so a value cannot keep leading zeros, and 0 is
                        /// written when unset.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// AcquisitionDate is free text, and no format is checked here.
                        /// </summary>
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }

                    #endregion

                    #region Immovable Assets - Buildings and lands appurtenant thereto being house property consisting of any residential unit

                    /// <summary>
                    /// Residential counterpart of the row above with the same five members. Only
                    /// the type of PinCode differs.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }

                    #endregion
                }

                #endregion
            }
            #endregion

            #region Schedule 10AA
            /// <summary>
            /// Deduction under section 10A/10AA
            /// </summary>
            public class DeductionUs10AAJSon
            {
                /// <summary>
                /// Break up of profit derived as per Schedule 10AA
                /// </summary>
                public string UndrtakAsPrSchedule10AA { get; set; }
                /// <summary>
                /// AmountDedSchedule10AA is always written, 0 included, since nothing here makes it
                /// conditional.
                /// </summary>
                public long AmountDedSchedule10AA { get; set; }
                /// <summary>
                /// DateSEZAct and DeductionUs10AAFlg are plain strings with no format or value
                /// check in this type, and they are written exactly as set.
                /// </summary>
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }
            #endregion

            #region Schedule VIA
            /// <summary>
            /// One deduction line pairing a section code with amounts. Section is a free string, so
            /// codes such as "80C" from the list above are not checked against it.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                /// <summary>
                ///Section varchar Section under which deduction is claimed in Schedule VI-A 
                /// 80C Deduction in respect of life insurance premia, etc. 
                /// 80CCC Deduction in respect of contribution to certain pension funds 
                /// 80CCD(1) Deduction in respect of contribution to pension scheme of Central Government 
                /// 80CCD(2) Deduction in respect of contribution by Central Government to pension scheme of Central Government 
                /// 80CCD(1B) Deduction in respect of contribution to pension scheme of Central Government 
                /// 80D Deduction in respect of health insurance premia 
                /// 80DD Deduction in respect of maintenance of handicapped dependant 
                /// 80DDB Deduction in respect of medical treatment, etc 
                /// 80E Deduction in respect of interest on loan taken for higher education 
                /// 80EE Deduction in respect of interest on loan taken for residential house property 
                /// 80GG Deduction in respect of rents paid 
                /// 80G Deductions in respect of donations to certain funds, charitable institutions, etc. 
                /// 80GGA Deductions in respect of certain donations for scientific research or rural development 
                /// 80GGC Deduction in respect of contributions given by any person to political parties. 
                /// 80 U Deduction in case of a person with disability
                /// </summary>
                public string Section { get; set; }

                /// <summary>
                /// Amount eligible for deduction Under Chapter-VI A of Income Tax Act, 1961 (includes donations eligible for 50% deduction without qualifying limit)
                /// </summary>
                public long EligibleAmount { get; set; }

                /// <summary>
                /// DeductionAttribute is a long written even when 0. Nothing in this type relates
                /// it to EligibleAmount.
                /// </summary>
                public long DeductionAttribute { get; set; }
            }
            #endregion

            #region Capital Gain ScheduleCGFor23 start

            /// <summary>
            /// Long-term and short-term rows have the same three members with the same names, but
            /// they are distinct types and one cannot be assigned to the other.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                /// <summary>
                /// AmountUtilizedCG and AmountUtilized are separate stored values, and neither is
                /// computed from the other.
                /// </summary>
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }

            #endregion

            #region Capital Gain --Gain on Short Term Capital Assets

            /// <summary>
            /// Short-term row with the same shape as the long-term row. Every member is written
            /// even when 0 or null.
            /// </summary>
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }

            #endregion


            #region Schedule GST
            /// <summary>
            /// Holds only the turnover list. When the list is null the key is omitted, but an empty
            /// list is not null and is written as [].
            /// </summary>
            public class ScheduleGSTJSon
            {
                
                /// <summary>
                /// Turnover/ Gross receipts during the previous year for the purpose of levy of State VAT/Central Sales Tax / Central GST/ Integrated GST/ Union Territory GST under the GST Act (if sale/ gross receipts/ turnover is reported in table above)
                /// </summary>
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }

            /// <summary>
            /// One list entry per GSTINNo with its amount. Duplicate GSTINNo values are not
            /// detected here, and each would be written.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                /// <summary>
                /// Turnover/Gross Receipts under GST/VAT
                /// </summary>
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            #endregion

            #region Schedule FD
            /// <summary>
            /// Four plain amounts, each written as a number even when 0. Nothing here checks that
            /// payments and receipts balance.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }

            }
            #endregion



            #region Part B-TI

            /// <summary>
            /// Income computation summary made of plain long totals interleaved with nested
            /// breakdown objects. The longs are always written, while each nested object is dropped
            /// from the JSON when null, so a breakdown can be left unset without producing a null
            /// key.
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>
                /// IncomeFromHP is stored directly as a total with no breakdown object.
                /// </summary>
                public long IncomeFromHP { get; set; }

                // --P&L

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }

                /// <summary>
                /// CapGain and IncFromOS, like ProfBusGain above, vanish from output when null. An
                /// empty instance is instead written with all its members as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }

                /// <summary>
                /// None of these totals is computed from the fields around it. For example, TotalTI
                /// is stored as given and is not checked against IncomeFromHP plus the breakdown
                /// totals.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }

                /// <summary>
                /// DeductionsUndSchVIADtl is dropped when null, like the other nested breakdowns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }

                public long DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome and the special-rate and normal-rate split after it are stored
                /// independently, so nothing here keeps IncChargeableTaxSplRates +
                /// IncChargeableTaxNormalRates equal to TotalIncome.
                /// </summary>
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }

                /// <summary>
                /// Loss carried forward is a separate stored figure, not taken from
                /// CurrentYearLoss.
                /// </summary>
                public long LossesOfCurrentYearCarriedFwd { get; set; }

                public long DeemedTotIncSec115JB { get; set; }
            }
            #endregion

            #region ProfBusGainJSon
            /// <summary>
            /// Business income breakdown in which each member is a plain long written even when 0.
            /// </summary>
            public class ProfBusGainJSon
            {
                /// <summary>
                /// Ctrl+Q Row Description - Profits and Gains
                /// 9(iii) or 9(v) or 9(vii) - Profits and gains- Normal rates - Salaried/ Professional/ Other individuals
                /// 9(iii) or 9(v) or 9(vii) - Profits and gains- Normal rates - Other entities
                /// 9(iv) - Profits and gains- Speculative(15 % Rates)
                /// 9(vi) - Profits and gains - Special rates
                /// 9(viii) Income chargeable under the head ‘Profits and gains of business or profession[7(iii) + Total of Row IV + Total of Row V + Total of Row VI+ Total of Row VII]
                /// </summary>
                public long ProfGainNoSpecBus { get; set; }
                public long ProfGainSpecBus { get; set; }

                /// <summary>
                /// ProfGainSpecBus and ProfGainSpecifiedBus have similar names but are two separate
                /// members, each mapped to its own JSON key.
                /// </summary>
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                /// <summary>
                /// TotProfBusGain is stored, not summed from the members above.
                /// </summary>
                public long TotProfBusGain { get; set; }
            }

            #endregion

            #region CapGainJSon
            /// <summary>
            /// Capital gains split into two nested groups, each omitted when null, plus a total
            /// that is always written.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }

                /// <summary>
                /// TotalCapGains is not derived. With ShortTerm.TotalShortTerm = 500 and
                /// LongTerm.TotalLongTerm = 300, it still reads 0 until set to 800.
                /// </summary>
                public long TotalCapGains { get; set; }
            }

            /// <summary>
            /// Short-term gains split by rate bucket, where all five members are plain longs that
            /// are always written.
            /// </summary>
            public class ShortTermJSon
            {
                /// <summary>
                ///  Ctrl+Q - Row Description - STCG Assets/ Transactions taxed at Special rates other than covered in item 9(xii)(a)(v),(vi) &(vi-i).
                ///  Capital Gain - Short-term - 15% or 30%
                ///  9(xii)(a)(iv) STCBFSTDemat
                /// </summary>
                public long ShortTerm15Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                /// <summary>
                /// TotalShortTerm is stored as given, not summed from the four buckets.
                /// </summary>
                public long TotalShortTerm { get; set; }
            }

            /// <summary>
            /// Long-term counterpart with three buckets and a stored total, all written even when
            /// 0.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }

            #endregion

            #region IncFromOSJSon
            /// <summary>
            /// Other-sources income with a stored total, where every member is written even when 0.
            /// </summary>
            public class IncFromOSJSon
            {
                /// <summary>
                /// - Ctrl+Q Row Description - Income from other sources
                /// - 12 - Income from other sources [xiii + xiv + xv + xvi+ xxii]
                /// </summary>
                public long OtherSrcThanOwnRaceHorse { get; set; }
                /// <summary>
                /// IncChargblSplRate here and IncChrgblTaxSplRate in ProfBusGainJSon are spelled
                /// differently, so they map to different JSON keys.
                /// </summary>
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }

            }

            #endregion

            #region DeductionsUndSchVIADtlJSon
            /// <summary>
            /// PartBchapterVIA and PartCchapterVIA are stored amounts, and TotDeductUndSchVIA is
            /// not computed from them.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            #endregion


            #region PartB_TTI

            /// <summary>
            /// Tax computation, taxes paid and refund are separate nested objects, each left out
            /// when null. AssetOutsideIndiaFlg is a plain string written even when null under
            /// default settings.
            /// </summary>
            public class PartB_TTIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }

            }
            #endregion

            #region ComputationOfTaxLiabilityJSon
            /// <summary>
            /// Tax liability chain running from tax on deemed and total income through gross tax,
            /// credit, relief, net liability, interest and the aggregate. Every long is stored as
            /// set, and no member here computes one step from another.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                /// <summary>
                /// GrossTaxPayable, CredUs115JAATaxPaid and TaxPayableAfterCredUs115JAA are
                /// independent. For example, 1000 gross and 200 credit give 800 after credit only
                /// if 800 is stored.
                /// </summary>
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }

                //--DTAA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                /// <summary>
                /// NetTaxLiability sits between the optional TaxRelief and IntrstPay objects and is
                /// written even when both are omitted.
                /// </summary>
                public long NetTaxLiability { get; set; }

                //--P&L
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                /// <summary>
                /// AggregateTaxInterestLiability is stored, not added from NetTaxLiability and
                /// IntrstPay.TotalIntrstPay.
                /// </summary>
                public long AggregateTaxInterestLiability { get; set; }

            }

            /// <summary>
            /// Tax on deemed income with its surcharge and cess. TotalTax is a stored figure.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }

            /// <summary>
            /// The class keeps no relation between Surcharge25ofSI, SurchargeOnTaxPayable and
            /// TotalSurcharge, or between the tax figures and GrossTaxLiability.
            /// </summary>
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }

            /// <summary>
            /// Section90 and Section91 amounts with a stored total, all written even when 0.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }

            /// <summary>
            /// Interest amounts and a late fee. TotalIntrstPay is stored, not summed.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }
            #endregion

            #region TaxPaidJSon
            public class TaxPaidJSon
            {
                /// <summary>
                /// TaxesPaid is the only nested object in this file without a JsonProperty setting,
                /// so a null TaxesPaid is written as a JSON null under default serializer settings
                /// instead of being omitted.
                /// </summary>
                public TaxesPaidJSon TaxesPaid { get; set; }
                /// <summary>
                /// BalTaxPayable is stored, not computed from the taxes paid.
                /// </summary>
                public long BalTaxPayable { get; set; }

            }

            /// <summary>
            /// TotalTaxesPaid is a stored figure. With AdvanceTax 100, TDS 50, TCS 0 and
            /// SelfAssessmentTax 25, it holds 175 only if the caller sets it.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }
            #endregion

            #region RefundJSon
            public class RefundJSon
            {
                /// <summary>
                /// RefundDue is always written, while BankAccountDtls is left out when null.
                /// </summary>
                public long RefundDue { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }

            }

            public class BankAccountDtlsJSon
            {
                /// <summary>
                /// A flag plus two optional lists, each omitted when null and written as [] when
                /// empty.
                /// </summary>
                public string BankDtlsFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }


                /// <summary>
                /// Domestic account row. UseForRefund is a free string, and nothing here limits how
                /// many rows set it.
                /// </summary>
                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string UseForRefund { get; set; }
                }

                /// <summary>
                /// Foreign account row. CountryCode is a long, so it is written as a JSON number,
                /// unlike the string CountryCode in the treaty relief row.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public long CountryCode { get; set; }
                    /// <summary>
                    /// International Bank Account Number
                    /// </summary>
                    public string IBAN { get; set; }

                }
            }
            #endregion


            #region Schedule IT
            /// <summary>
            /// Payment list with a stored total. TotalTaxPayments is not summed from the Amt values
            /// of the rows, and the list key is dropped when null.
            /// </summary>
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }

                public long TotalTaxPayments { get; set; }


                /// <summary>
                /// One payment entry, where BSRCode, DateDep, SrlNoOfChaln and Amt are always
                /// written and PaymentType is the only conditional member.
                /// </summary>
                public class TaxPaymentJSon
                {
                    
                    public string BSRCode { get; set; }
                   
                    public string DateDep { get; set; }
                  
                    /// <summary>
                    /// SrlNoOfChaln is a long, so it is written as a number and cannot keep leading
                    /// zeros.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    
                    public long Amt { get; set; }
                    /// <summary>
                    /// Type of Payment: 0020 – Self assessment u/s 140A(1), 0021 – On Regular Assessment, 0022 – Advance Tax
                    /// </summary>
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// A null or empty PaymentType drops the key. The codes listed above are not
                    /// checked, so any non-empty text is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (String.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }
            #endregion

            #region Schedule TDS        

            #region TDSOnOthThanSalJSon
            /// <summary>
            /// TDS rows with a stored total that is always written. The list key is omitted when
            /// null.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                #region TDSOthThanSalaryDtlsJSon
                /// <summary>
                /// One TDS credit row. The identity fields for the other person and the deductor
                /// are each dropped when null or empty, so a row can carry a PAN, an Aadhaar value,
                /// both or neither, and none is required here.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    /// <summary>
                    /// TDSCreditName has no ShouldSerialize method, so it is written even when
                    /// null.
                    /// </summary>
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (String.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (String.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// DeductedYr is a long here and an int in TDS3onOthThanSalDtlsJSon. In both, 0
                    /// leaves the key out.
                    /// </summary>
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// BroughtFwdTDSAmt, GrossAmount and AmtCarriedFwd are written even when 0, and
                    /// none is computed from another.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }

                    /// <summary>
                    /// HeadOfIncome is an unchecked string written even when null under default
                    /// settings.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
                #endregion
            }
            #endregion

            #region TDS3

            /// <summary>
            /// Second TDS schedule with its list dropped when null and a total that is always
            /// written and not summed from the rows.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }

            /// <summary>
            /// Row type for the second TDS schedule. Unlike the TDS2 row, it is declared beside its
            /// schedule rather than nested in it, and it adds buyer or tenant identity fields.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson()
                {
                    if (String.IsNullOrEmpty(PANofOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Buyer or tenant PAN and Aadhaar follow the same rule as the other-person fields
                /// above: null or empty values are left out.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (String.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (String.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// DeductedYr is an int in this row, and 0 leaves the key out.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The amounts below are always written, even as 0.
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            #endregion


            #region ScheduleTCSJSon
            /// <summary>
            /// TCS rows with a stored total. The list key is omitted when null.
            /// </summary>
            public class ScheduleTCSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJSon> TCSDetails { get; set; }

                public long TotalSchTCS { get; set; }

                #region TCSDetailsJSon
                /// <summary>
                /// One TCS row: the collector details object is dropped when null and DeductedYr
                /// when 0, while the four amounts are always written.
                /// </summary>
                public class TCSDetailsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJSon EmployerOrDeductorOrCollectDetl { get; set; }

                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BroughtFwdTCSAmt { get; set; }
                    public long TotalTCS { get; set; }
                    /// <summary>
                    /// AmtTCSClaimedThisYear and AmtCarriedFwd are stored separately, and nothing
                    /// here relates them to TotalTCS or BroughtFwdTCSAmt.
                    /// </summary>
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtCarriedFwd { get; set; }


                }
                #endregion

            }
            #endregion

            #region EmployerOrDeductorOrCollectDetlJSon
            /// <summary>
            /// Used by TCS rows. TAN and the name are plain strings written even when null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJSon
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            #endregion

            #endregion

            #region VerificationJSon
            /// <summary>
            /// Verification wrapper whose only member is dropped when null, so a null Declaration
            /// yields an empty object {}.
            /// </summary>
            public class VerificationJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }

            /// <summary>
            /// Declaration fields are plain strings, each written even when null under default
            /// settings.
            /// </summary>
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }

            }
            #endregion

            #region ITR6ChildClass-If000SL

            /// <summary>
            /// Three duty and tax breakdowns follow that differ only in their members. This one has
            /// Cess, ExciseCustomsVATJson has no Cess, and ExciseCustomsVATWithCustomJson adds
            /// CustomDuty, CounterVailDuty and SplAddDuty without Cess. Every member is a long
            /// written even when 0.
            /// </summary>
            public class ExciseCustomsVATWithCess
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Excise duty & rate of cess (2a)
                /// </summary>
                public long VATorSaleTax { get; set; }
                public long Cess { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Central Goods and Services tax 
                /// </summary>
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                /// <summary>
                /// TotExciseCustomsVAT is stored, not summed from the members above.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Same members as ExciseCustomsVATWithCess minus Cess. An instance of one type cannot
            /// be assigned to the other.
            /// </summary>
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Excise duty & rate of cess (2a)
                /// </summary>
                public long VATorSaleTax { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Central Goods and Services tax 
                /// </summary>
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }
            }



            /// <summary>
            /// Adds import duty members ahead of the common ones. By default Newtonsoft.Json writes
            /// properties in declaration order, so these keys come first.
            /// </summary>
            public class ExciseCustomsVATWithCustomJson
            {
                public long CustomDuty { get; set; }
                public long CounterVailDuty { get; set; }
                public long SplAddDuty { get; set; }
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Excise duty & rate of cess (2a)
                /// </summary>
                public long VATorSaleTax { get; set; }

                /// <summary>
                /// Value-Added Tax or sales tax (not applicable in Union Territories) [2a + 2b + 2c + 2d + 2e]-Central Goods and Services tax 
                /// </summary>
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                /// <summary>
                /// Stored total, not computed from the eleven members above.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }
            #endregion

            #region Relief - NRICgDTAA

            public partial class NRICgDTAAJson
            {
                /// <summary>
                /// Relief row list, omitted when null and written as [] when empty. DTAAamt in each
                /// row is a long, so only whole amounts are held.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public partial class NRIDTAADtlsJson
                {
                    /// <summary>
                    /// Amount of income on which tax is determined in accordance with rates of taxes in force as per DTAA(each amount numeric 13,2)
                    /// </summary>
                    public long DTAAamt { get; set; }
                    /// <summary>
                    /// ItemNoincl, CountryName and CountryCode are plain strings written even when
                    /// null. CountryCode here is a string, while the foreign bank row uses a long.
                    /// </summary>
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// DTAAarticle is free text. RateAsPerTreaty below is a float, so a rate such
                    /// as 7.5 is stored exactly but 0.1 only approximately.
                    /// </summary>
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// Per cent as per article of the listed country (Numeric 2,2)
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                }
            }
            #endregion

        }
        #endregion
    }
}
