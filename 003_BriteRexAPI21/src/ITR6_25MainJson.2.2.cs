/*
 * Adds two optional sections to ScheduleALJSon, one for start-ups and one for unlisted companies.
 * Each section holds a string flag and several lists of row classes for property, loans, capital
 * contributions, vehicles, valuables, liabilities and shares or securities. Json.NET drops a
 * section or list marked NullValueHandling.Ignore when it is null, drops a string X when its
 * ShouldSerializeX returns false for null or empty, and on the unlisted share and security rows
 * drops numbers X that equal zero. Deserializing ignores these methods, so a missing key leaves
 * strings and lists null and numbers zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                /// <summary>
                /// If left null, the whole unlisted-company section is absent from the output; an
                /// instance with nothing set is still written as an object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                /// <summary>
                /// Start-up section holding a flag and nine row lists. None of the lists is
                /// required, and each one left null is skipped.
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// Omits the flag key when it is null or empty, so an instance with only lists
                    /// set is written without it.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(this.ALStartUpsFlag)) return false; else return true;
                    }

                    /// <summary>
                    /// A null list is dropped, but an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseSUJson> DtlsBldLandResHouseSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseSUJson> DtlsBldLandNotResHouseSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesSUJson> DtlsLoansAdvancesSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionSUJson> DtlsCapitalContributionSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportSUJson> DtlsVehiclestransportSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryAcquiredSUJson> DtlsJewelleryAcquiredSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsArchaeologicalCollctSUJson> DtlsArchaeologicalCollctSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesSUJson> DtlsLiabilitiesSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsAcqustSharesSecuritiesSUJson> DtlsAcqustSharesSecuritiesSU { get; set; }                    

                    /// <summary>
                    /// Only SharesSecuritiesTypeOthers and TransferDate are conditional here. The
                    /// share count and ClosingBalance are longs and AcquisitionCost is a double,
                    /// and all three are written even at zero.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }

                        public string PAN { get; set; }

                        public string SharesSecuritiesType { get; set; }

                        public string SharesSecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.SharesSecuritiesTypeOthers)) return false; else return true;
                        }

                        public long NumSharesSecuritiesAcq { get; set; }

                        public double AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string TransferFlag { get; set; }

                        /// <summary>
                        /// When no transfer date is set, the row carries TransferFlag with no
                        /// TransferDate key. The same TransferDate rule repeats on the start-up
                        /// jewellery, collection, vehicle and building rows.
                        /// </summary>
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }

                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// No member here has a ShouldSerialize method or attribute. AmountReceived is
                    /// the only double among the amounts, and InterestRate is a long.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }

                        public string PAN { get; set; }

                        public long OpeningBalance { get; set; }

                        public double AmountReceived { get; set; }

                        public long AmountPaid { get; set; }

                        public long InterestCredited { get; set; }

                        public long ClosingBalance { get; set; }
                        public long InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Quantity is a string in this class, while the unlisted-company valuables row
                    /// holds it as a long. AssetParticularsOthers and TransferDate are dropped when
                    /// empty.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson                    
                    {
                        public string AssetParticulars { get; set; }

                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true;
                        }

                        public string Quantity { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string Purpose { get; set; }

                        public string TransferFlag { get; set; }

                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }

                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Has the same shape as the collection row but without AssetParticularsOthers,
                    /// so TransferDate is its only conditional member.
                    /// </summary>
                    public class DtlsJewelleryAcquiredSUJson                    
                    {
                        public string AssetParticulars { get; set; }

                        public string Quantity { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string Purpose { get; set; }

                        public string TransferFlag { get; set; }

                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }

                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Unlike the jewellery and collection rows, this class has no ClosingBalance.
                    /// AssetParticularsOthers and TransferDate are omitted when empty.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }

                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true;
                        }

                        public string RegNumVehicle { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string Purpose { get; set; }

                        public string TransferFlag { get; set; }

                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Every amount here, including ClosingBalance, is a string, so each is written
                    /// as a quoted JSON string rather than a number. No member has an omit rule of
                    /// its own.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson                    
                    {
                        public string EntityName { get; set; }

                        public string PAN { get; set; }

                        public string CapitalContributionDate { get; set; }

                        public string AmtContribution { get; set; }

                        public string AmtWithdrawn { get; set; }

                        public string AmtprofitLossDividend { get; set; }

                        public string ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// AmtLoansAdvances and Amount are separate longs. RepaymentDate is dropped
                    /// when empty, and InterestRate is a double here, unlike the long rate on the
                    /// start-up liabilities row.
                    /// </summary>
                    public class DtlsLoansAdvancesSUJson                   
                    {
                        public string PersonName { get; set; }

                        public string PAN { get; set; }

                        public string LoansAdvancesDate { get; set; }

                        public long AmtLoansAdvances { get; set; }

                        public long Amount { get; set; }

                        public string LoansAdvancesFlag { get; set; }

                        public string RepaymentDate { get; set; }
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(this.RepaymentDate)) return false; else return true;
                        }

                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// PinCode is an int here but a long in the residential class below; either
                    /// type holds a six-digit code, since an int reaches 2,147,483,647.
                    /// TransferDate is the only conditional member.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson                    
                    {
                        public string Address { get; set; }

                        public int PinCode { get; set; }

                        public string AcquisitionDate { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string Purpose { get; set; }

                        public string TransferFlag { get; set; }

                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Has the same fields and TransferDate rule as the non-residential row, except
                    /// that PinCode is a long.
                    /// </summary>
                    public class DtlsBldLandResHouseSUJson
                    {
                        public string Address { get; set; }

                        public long PinCode { get; set; }

                        public string AcquisitionDate { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string Purpose { get; set; }

                        public string TransferFlag { get; set; }

                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true;
                        }
                    }
                }

                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Omitted when null or empty, like the start-up flag, so the section can be
                    /// written with lists alone.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(this.ALUnlistedCompanyFlag)) return false; else return true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsUnListedEquitySharesUCJson> DtlsUnListedEquitySharesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsOtherSecuritiesUCJson> DtlsOtherSecuritiesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionOthEntityUCJson> DtlsCapitalContributionOthEntityUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesUCJson> DtlsLiabilitiesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportUCJson> DtlsVehiclestransportUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesUCJson> DtlsLoansAdvancesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }

                    /// <summary>
                    /// Quantity is a long here, unlike the string in the start-up rows, and the
                    /// class has no transfer fields or closing balance. AssetParticularsOthers is
                    /// dropped when empty.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson                  
                    {
                        public string AssetParticulars { get; set; }

                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true;
                        }

                        public long Quantity { get; set; }

                        public long AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Holds the same members and types as the unlisted liabilities row, with
                    /// InterestRate as a double. No member is conditional.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson               
                    {
                        public string PersonName { get; set; }

                        public string PAN { get; set; }

                        public long OpeningBalance { get; set; }

                        public double AmountReceived { get; set; }

                        public long AmountPaid { get; set; }

                        public long InterestCredited { get; set; }

                        public long ClosingBalance { get; set; }

                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// AcquisitionCost is a double here but a long in the start-up vehicle row.
                    /// There are no transfer fields, and only AssetParticularsOthers is
                    /// conditional.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson                  
                    {
                        public string AssetParticulars { get; set; }

                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true;
                        }

                        public string RegNumVehicle { get; set; }

                        public double AcquisitionCost { get; set; }

                        public string AcquisitionDate { get; set; }

                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// No member has an omit rule. AmountReceived and InterestRate are doubles, and
                    /// the other amounts are longs.
                    /// </summary>
                    public class DtlsLiabilitiesUCJson     
                    {
                        public string PersonName { get; set; }

                        public string PAN { get; set; }

                        public long OpeningBalance { get; set; }

                        public double AmountReceived { get; set; }

                        public long AmountPaid { get; set; }

                        public long InterestCredited { get; set; }

                        public long ClosingBalance { get; set; }

                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Unlike the start-up contribution row, every amount here is a long and is
                    /// written as a JSON number, zero included.
                    /// </summary>
                    public class DtlsCapitalContributionOthEntityUCJson                    
                    {
                        public string EntityName { get; set; }

                        public string PAN { get; set; }

                        public long OpeningBalance { get; set; }

                        public long AmtContributedDrgTheYr { get; set; }

                        public long AmtWithdrawnDrgTheYr { get; set; }

                        public long AmtprofitLossDividend { get; set; }

                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Mixes both kinds of omit rule. SecuritiesTypeOthers and
                    /// SubscriptionPurchaseDate drop when empty, and the acquisition, price,
                    /// transfer and sale numbers drop when zero. The opening and closing balances
                    /// have no rule and are always written.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson                
                    {
                        public string SecuritiesType { get; set; }

                        public string SecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.SecuritiesTypeOthers)) return false; else return true;
                        }

                        public string ListedUnlistedFlag { get; set; }

                        public long OpenBalNumberOfSecurities { get; set; }

                        public double OpenBalAcquisitionCost { get; set; }

                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// This method tests for zero rather than emptiness: 0 omits the key, and
                        /// any other value, negatives included, writes it. Because a missing key
                        /// also deserializes to 0, a zero and an omitted key read back the same.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if(this.ShrsAcqNumberOfSecurities != 0) return true; else return false;
                        }

                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(this.SubscriptionPurchaseDate)) return false; else return true;
                        }

                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// Because the comparison is against 0 on a double, both 0.0 and -0.0 omit
                        /// the key, while a value such as 0.5 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (this.FaceValuePerShare != 0) return true; else return false;
                        }

                        /// <summary>
                        /// IssuePriceSecurity and PurchasePricePerSecurity are longs, whereas
                        /// FaceValuePerShare above is a double.
                        /// </summary>
                        public long IssuePriceSecurity { get; set; }
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            if (this.IssuePriceSecurity != 0) return true; else return false;
                        }

                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            if (this.PurchasePricePerSecurity != 0) return true; else return false;
                        }

                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (this.ShrsTrsNumberOfSecurities != 0) return true; else return false;
                        }

                        /// <summary>
                        /// When no securities were sold, both ShrsTrsNumberOfSecurities and
                        /// SaleConsideration are 0 and neither key appears.
                        /// </summary>
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (this.SaleConsideration != 0) return true; else return false;
                        }

                        /// <summary>
                        /// The closing count and cost have no rule, so they are written even when
                        /// both are zero.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }

                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// Follows the same pattern as the other-securities row, with the company name
                    /// and PAN in place of the securities type. The opening balances are always
                    /// written, and the acquisition, price, transfer and sale values drop at zero.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson         
                    {
                        public string CompanyName { get; set; }

                        public string PAN { get; set; }

                        public long OpenBalNumberOfShares { get; set; }

                        public long OpenBalAcquisitionCost { get; set; }

                        public long ShrsAcqNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            if (this.ShrsAcqNumberOfShares != 0) return true; else return false;
                        }

                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(this.SubscriptionPurchaseDate)) return false; else return true;
                        }

                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (this.FaceValuePerShare != 0) return true; else return false;
                        }

                        /// <summary>
                        /// IssuePricePerShare is a double here, compared with zero in the same way
                        /// as FaceValuePerShare.
                        /// </summary>
                        public double IssuePricePerShare { get; set; }
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            if (this.IssuePricePerShare != 0) return true; else return false;
                        }

                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            if (this.PurchasePricePerShare != 0) return true; else return false;
                        }

                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (this.ShrsTrsNumberOfShares != 0) return true; else return false;
                        }

                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (this.SaleConsideration != 0) return true; else return false;
                        }

                        public long ClBalNumberOfShares { get; set; }

                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// This row has no name or PAN. All numeric fields are written even at zero.
                    /// OpenBalShareType is always written, while the acquisition, transfer and
                    /// closing share types are dropped when empty.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }

                        public string OpenBalShareType { get; set; }

                        public double OpenBalAcquisitionCost { get; set; }

                        public long ShrsAcqNumberOfShares { get; set; }

                        public string ShrsAcqShareType { get; set; }
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShrsAcqShareType)) return false; else return true;
                        }

                        public double ShrsAcqAcquisitionCost { get; set; }

                        public long ShrsTrsNumberOfShares { get; set; }

                        public string ShrsTrsShareType { get; set; }
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShrsTrsShareType)) return false; else return true;
                        }

                        public double ShrsTrsSaleConsdr { get; set; }

                        public long ClBalNumberOfShares { get; set; }

                        public string ClBalShareType { get; set; }
                        public bool ShouldSerializeClBalShareType()
                        {
                            if (string.IsNullOrEmpty(this.ClBalShareType)) return false; else return true;
                        }

                        public double ClBalAcquisitionCost { get; set; }
                    }

                    public partial class DtlsBldLandNotResHouseUCJson                    
                    {
                        /// <summary>
                        /// Address and PinCode are the members declared in this part. As in the
                        /// start-up non-residential row, PinCode is an int, and neither member has
                        /// an omit rule.
                        /// </summary>
                        public string Address { get; set; }

                        public int PinCode { get; set; }
                    }

                }
            }
        }
    }
}
