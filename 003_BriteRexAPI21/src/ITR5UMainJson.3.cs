using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    /// <summary>
    /// Main class for ITR5U
    /// </summary>
    public partial class ITR5UMainJson
    {

        /// <summary>
        /// Class of ITR
        /// </summary>
        public partial class ITRJson
        {
            /// <summary>
            /// Class of ITR5
            /// </summary>
            public partial class ITR5Json
            {
                #region Class Part A OIJson
                /// <summary>
                /// Class of Part A OI
                /// </summary>
                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// Class of Disallowance under section 40(a) (ia)
                    /// </summary>
                    public partial class AmtDisallUs40Json
                    {
                        /// <summary>
                        /// Property of AnyAmtOfSec40AllowPrevYr
                        /// </summary>
                        public Int64 AnyAmtOfSec40AllowPrevYr { get; set; }
                    }
                    /// <summary>
                    /// Class for Disallowance under section 40A
                    /// </summary>
                    public class AmtDisallUs40AJson
                    {
                        /// <summary>
                        /// property for AmtPaidUs40A2b
                        /// </summary>
                        public Int64 AmtPaidUs40A2b { get; set; }
                        /// <summary>
                        /// Property of AmtGT20kCash
                        /// </summary>
                        public Int64 AmtGT20kCash { get; set; }
                        /// <summary>
                        /// Property of ProvPmtGrat
                        /// </summary>
                        public Int64 ProvPmtGrat { get; set; }
                        /// <summary>
                        /// Property of ContToSetupTrust
                        /// </summary>
                        public Int64 ContToSetupTrust { get; set; }
                        /// <summary>
                        /// Property of AnyOthDisallowance
                        /// </summary>
                        public Int64 AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// Property of TotAmtDisallUs40A
                        /// </summary>
                        public Int64 TotAmtDisallUs40A { get; set; }

                    }
                    /// <summary>
                    /// Class for Disallowance under 43B
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        /// <summary>
                        /// Class of AmtUs43B
                        /// </summary>
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }
                        /// <summary>
                        /// Class of AmtUs43B
                        /// </summary>
                        public class AmtUs43BNowAllJson
                        {
                            /// <summary>
                            /// Property for TaxDutyCesAmt
                            /// </summary>
                            public Int64 TaxDutyCesAmt { get; set; }
                            /// <summary>
                            /// Property for ContToEmpPFSFGF
                            /// </summary>
                            public Int64 ContToEmpPFSFGF { get; set; }
                            /// <summary>
                            /// Property for EmpBonusComm
                            /// </summary>
                            public Int64 EmpBonusComm { get; set; }
                            /// <summary>
                            /// Property of IntPayaleToFI
                            /// </summary>
                            public Int64 IntPayaleToFI { get; set; }
                            /// <summary>
                            /// Property of IntPayaleToFISchBank
                            /// </summary>
                            public Int64 IntPayaleToFISchBank { get; set; }
                            /// <summary>
                            /// Property for LeaveEncashPayable
                            /// </summary>
                            public Int64 LeaveEncashPayable { get; set; }
                            /// <summary>
                            /// Property for RailwayAsstsPyble
                            /// </summary>
                            public Int64 RailwayAsstsPyble { get; set; }
                            /// <summary>
                            /// Property for TotAmtUs43b
                            /// </summary>
                            public Int64 TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Class for Disallowance under 43B
                    /// </summary>
                    public class AmtDisall43BJson
                    {
                        /// <summary>
                        /// With no NullValueHandling attribute here, a null AmtUs43B is written to
                        /// the JSON as an explicit null rather than left out.
                        /// </summary>
                        public AmtUs43BJson AmtUs43B { get; set; }
                        /// <summary>
                        /// This nested type has the same name as the AmtUs43BJson type on the
                        /// sibling class but is a separate type, so one cannot be assigned to the
                        /// other without copying each field. This type also carries
                        /// SumPayaleLoanBrToFinComp, which the other lacks.
                        /// </summary>
                        public class AmtUs43BJson
                        {
                            /// <summary>
                            /// Property for TaxDutyCesAmt
                            /// </summary>
                            public Int64 TaxDutyCesAmt { get; set; }
                            /// <summary>
                            /// Property for ContToEmpPFSFGF
                            /// </summary>
                            public Int64 ContToEmpPFSFGF { get; set; }
                            /// <summary>
                            /// Property for EmpBonusComm
                            /// </summary>
                            public Int64 EmpBonusComm { get; set; }
                            /// <summary>
                            /// Property of IntPayaleToFI
                            /// </summary>
                            public Int64 IntPayaleToFI { get; set; }
                            /// <summary>
                            /// property for SumPayaleLoanBrToFinComp
                            /// </summary>
                            public Int64 SumPayaleLoanBrToFinComp { get; set; }
                            /// <summary>
                            /// Property of IntPayaleToFISchBank
                            /// </summary>
                            public Int64 IntPayaleToFISchBank { get; set; }
                            /// <summary>
                            /// Property for LeaveEncashPayable
                            /// </summary>
                            public Int64 LeaveEncashPayable { get; set; }
                            /// <summary>
                            /// Property for RailwayAsstsPyble
                            /// </summary>
                            public Int64 RailwayAsstsPyble { get; set; }
                            /// <summary>
                            /// Property for TotAmtUs43b
                            /// </summary>
                            public Int64 TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Class of Total amount of payment of Excise customs service tax and VAT Outstanding
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        /// <summary>
                        /// Excise, Customs, Service Tax, VAT
                        /// </summary>
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }
                #endregion Class Part A OIJson

                #region Class Part A QD
                /// <summary>
                /// Class of Part A QD
                /// </summary>
                public class PARTA_QDJson
                {
                    /// <summary>
                    /// Class of Part A QD trading concern
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }

                    /// <summary>
                    /// Class of Part A QD Manufacturing concern
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    /// <summary>
                    /// Class of Part A QD trading concern
                    /// </summary>
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// Class of Quantitative details
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    /// <summary>
                    /// Class of Part A QD Manufacturing concern
                    /// </summary>
                    public class ManfactrconcernJSon
                    {
                        /// <summary>
                        /// class of Raw Material
                        /// </summary>
                        public RawmaterialJSon RawMaterial { get; set; }

                        /// <summary>
                        /// class of Finish and By product
                        /// </summary>
                        public FinishrbyprodJSon FinishrByProd { get; set; }

                        /// <summary>
                        /// class of Raw Material
                        /// </summary>
                        public class RawmaterialJSon
                        {
                            /// <summary>
                            /// Class of Quantitative details
                            /// </summary>
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                        /// <summary>
                        /// class of Finish and By product
                        /// </summary>
                        public class FinishrbyprodJSon
                        {
                            /// <summary>
                            /// Class of Quantitative details
                            /// </summary>
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                    }
                    /// <summary>
                    /// Class of Quantitative details
                    /// </summary>
                    public class QuantitDetJson
                    {
                        /// <summary>
                        /// Property of Name of Item
                        /// </summary>
                        public string ItemName { get; set; }
                        /// <summary>
                        /// Property of Unit of Measure
                        /// </summary>
                        public string UnitOfMeasure { get; set; }
                        /// <summary>
                        /// Property of Opening Stock
                        /// </summary>
                        public Int64 OpeningStock { get; set; }
                        /// <summary>
                        /// Property of Purchase Quantity
                        /// </summary>
                        public Int64 PurchaseQty { get; set; }
                        /// <summary>
                        /// Property of Previous Year Consumption
                        /// </summary>
                        public Int64 PrevYrConsum { get; set; }
                        /// <summary>
                        /// Helper function to serialize if value is not Zero [PrevYrConsum]
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            // Newtonsoft.Json calls ShouldSerializePrevYrConsum by naming
                            // convention, so a zero value drops the key from the output, while any
                            // nonzero value, including a negative one, is written. Renaming the
                            // property without renaming this method silently turns the check off.
                            if (PrevYrConsum != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Property of Previous Year Manufacturing
                        /// </summary>
                        public Int64 PrevyrManfact { get; set; }
                        /// <summary>
                        /// Helper function to serialize if value is not Zero [PrevyrManfact]
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializePrevyrManfact()
                        {
                            // The method name must match the property name exactly, including the
                            // lower-case "yr", for the serializer to find it. For example, 0 omits
                            // the key and 120 writes "PrevyrManfact": 120.
                            if (PrevyrManfact != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Property of Sale Quantity
                        /// </summary>
                        public Int64 SaleQty { get; set; }
                        /// <summary>
                        /// Property of Closing Stock
                        /// </summary>
                        public Int64 ClgStock { get; set; }
                        /// <summary>
                        ///Property of Increase in consumption as compared to yield of finished Product
                        /// </summary>
                        public Int64 yldFinisProd { get; set; }
                        /// <summary>
                        /// Helper function to serialize if value is not Zero [yldFinisProd]
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeyldFinisProd()
                        {
                            // The lower-case first letter of yldFinisProd is part of the JSON key
                            // and of this method's name. Changing the case on only one of them
                            // means zero values are written again.
                            if (yldFinisProd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Property of % of yield as compared to raw materials
                        /// </summary>
                        public double PercentYld { get; set; }
                        /// <summary>
                        /// Helper function to serialize if value is not Zero [PercentYld]
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializePercentYld()
                        {
                            // PercentYld is a double, so this is an exact comparison with 0.0. A
                            // value such as 0.0000001 left over from earlier arithmetic is not
                            // zero, so the key is still written.
                            if (PercentYld != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Property of Any shortages or excesses noticed
                        /// </summary>
                        public Int64 AnyShortExces { get; set; }

                    }

                }
                #endregion Class Part A QD

                #region Class Schedule HP
                /// <summary>
                /// Class for Scheduel HP
                /// </summary>
                public class ScheduleHPJson
                {
                    /// <summary>
                    /// class of PropertyDetailsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    /// <summary>
                    /// Properties of PassThroghIncome
                    /// </summary>
                    public Int64 PassThroghIncome { get; set; }
                    /// <summary>
                    /// Properties of TotalIncomeChargeableUnHP
                    /// </summary>
                    public Int64 TotalIncomeChargeableUnHP { get; set; }

                    /// <summary>
                    /// class of PropertyDetailsJson
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        /// <summary>
                        /// properties HPSNo
                        /// </summary>
                        public Int64 HPSNo { get; set; }
                        /// <summary>
                        /// class of AddressDetailWithZipCodeJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        /// <summary>
                        /// Property of  Property of the Assessee
                        /// </summary>
                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// Property of Property Owner Other
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        /// <summary>
                        /// Properties of Is the property owned by you a deemed owner of the property as per section 27(iii),
                        /// </summary>
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// Properties of Percentage share of the Assesse 
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }

                        /// <summary>
                        /// class of CoOwners
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        /// <summary>
                        /// properties of ifLetOut
                        /// </summary>
                        public string ifLetOut { get; set; }
                        /// <summary>
                        /// class of TenantDetailsJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        /// <summary>
                        /// class of RentdetailsJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        /// <summary>
                        /// class of AddressDetailWithZipCodeJson
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            /// <summary>
                            /// Propery of AddrDetail
                            /// </summary>
                            public string AddrDetail { get; set; }
                            /// <summary>
                            /// Propetry of City Or Town Or District
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }
                            /// <summary>
                            /// Propetry of State Code
                            /// </summary>
                            public string StateCode { get; set; }
                            /// <summary>
                            /// Propery of Country Code
                            /// </summary>
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// Propery of PinCode
                            /// </summary>
                            public Int64 PinCode { get; set; }
                            /// <summary>
                            /// Helper function to serialize Pin Code
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePinCode()
                            {
                                // A PinCode of 0 is treated as absent and the key is left out. Any
                                // other number, including a negative one, is written. Because
                                // PinCode is a number, a leading zero in the entered code cannot
                                // be kept.
                                if (PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Propery of Zip Code
                            /// </summary>
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// Helper function to serialize Zip Code
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeZipCode()
                            {
                                // Both null and "" leave ZipCode out of the JSON, so an empty
                                // field and an unset field give the same output. A string of
                                // spaces is not empty and is still written.
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// class of CoOwnersJson
                        /// </summary>
                        public class CoOwnersJson
                        {
                            /// <summary>
                            /// Properties of Co-owner serial number
                            /// </summary>
                            public Int64 CoOwnersSNo { get; set; }
                            /// <summary>
                            ///Properties of Name of Co-Owner
                            /// </summary>
                            public string NameCoOwner { get; set; }
                            /// <summary>
                            /// Properties of PAN of Co-Owner
                            /// </summary>
                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// Helper function to serialize PAN_CoOwner
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                // PAN_CoOwner is written only when it has at least one character.
                                // The key appears with or without Aadhaar_CoOwner, and the two
                                // fields are checked separately.
                                if (string.IsNullOrEmpty(PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Properties of Adhaar seeded PAN of Co-Owner
                            /// </summary>
                            public string Aadhaar_CoOwner { get; set; }
                            /// <summary>
                            /// Helper function to serialize Aadhaar_CoOwner
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                // This check is separate from the PAN check above, so a co-owner
                                // entry may carry one identifier, both, or neither.
                                if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Properties of Percentage of share in property of Co-Owner
                            /// </summary>
                            public float PercentShareProperty { get; set; }
                            /// <summary>
                            ///  Helper function to serialize PercentShareProperty
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePercentShareProperty()
                            {
                                // PercentShareProperty is a float, unlike AssessePercentShareProp,
                                // which is a double and is always written. A share of exactly 0 is
                                // left out. A share such as 33.33 is stored with float precision
                                // before it is serialized.
                                if (PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// class of Tenant Details
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            /// <summary>
                            ///  Properties of Tenant serial number
                            /// </summary>
                            public Int64 TenantSNo { get; set; }
                            /// <summary>
                            ///  Properties of Name of tenant
                            /// </summary>
                            public string NameofTenant { get; set; }
                            /// <summary>
                            /// Properties of PAND of tenant
                            /// </summary>
                            public string PANofTenant { get; set; }
                            /// <summary>
                            /// Helper function to serialize PANofTenant
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePANofTenant()
                            {
                                // PANofTenant is left out when it is null or "", so a tenant entry
                                // may be serialized without a PAN key.
                                if (string.IsNullOrEmpty(PANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Properties of  Adhaar no of tenant
                            /// </summary>
                            public string AadhaarofTenant { get; set; }
                            /// <summary>
                            /// Helper function to serialize AadhaarofTenant
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                // AadhaarofTenant is checked on its own, without reference to
                                // PANofTenant or PANTANofTenant.
                                if (string.IsNullOrEmpty(AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Properties of PAN cum TAN  of Tenant
                            /// </summary>
                            public string PANTANofTenant { get; set; }
                            /// <summary>
                            /// Helper function to serialize PANTANofTenant
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePANTANofTenant()
                            {
                                // PANTANofTenant follows the same null-or-empty rule as the other
                                // tenant identifiers. For example, "" omits the key and "X" writes
                                // it.
                                if (string.IsNullOrEmpty(PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// class of rent detail
                        /// </summary>
                        public class RentdetailsJson
                        {
                            /// <summary>
                            /// Properties of  Annual letable value
                            /// </summary>
                            public Int64 AnnualLetableValue { get; set; }
                            /// <summary>
                            /// class of Rent not relaized due to vacancy period or unsucessful recovery
                            /// </summary>
                            public Int64 RentNotRealized { get; set; }
                            /// <summary>
                            /// Properties of Local Taxes
                            /// </summary>
                            public Int64 LocalTaxes { get; set; }
                            /// <summary>
                            /// Properties of Total (unrealised rent and taxes paid)
                            /// </summary>
                            public Int64 TotalUnrealizedAndTax { get; set; }
                            /// <summary>
                            ///Properties of Balance (ALV-unrealised rent -Taxes)
                            /// </summary>
                            public Int64 BalanceALV { get; set; }
                            /// <summary>
                            /// Properties of Annual Value of Property Owned
                            /// </summary>
                            public Int64 AnnualOfPropOwned { get; set; }
                            /// <summary>
                            /// Properties of 30% of balance
                            /// </summary>
                            public Int64 ThirtyPercentOfBalance { get; set; }
                            /// <summary>
                            /// Properties of interest payable on borrowed capital
                            /// </summary>
                            public Int64 IntOnBorwCap { get; set; }
                            /// <summary>
                            /// Properties of Total Deduction
                            /// </summary>
                            public Int64 TotalDeduct { get; set; }
                            /// <summary>
                            /// Properties of Arrears/Unrealized Rent Received During The Year
                            /// </summary>
                            public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                            /// <summary>
                            /// Helper function to serialize ArrearsUnrealizedRentRcvd
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                            {
                                // Of all the figures in this rent detail class, only
                                // ArrearsUnrealizedRentRcvd is left out when it is zero. The other
                                // figures, including IncomeOfHP, are always written, even as 0.
                                if (ArrearsUnrealizedRentRcvd != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// Properties of  Income From House Property
                            /// </summary>
                            public Int64 IncomeOfHP { get; set; }
                        }
                    }
                }
                #endregion Class Schedule HP

                #region Class Corporate Schedule BP
                /// <summary>
                /// Schedule BP
                /// </summary>
                public class CorpScheduleBPJson
                {
                    /// <summary>
                    /// Class of Computation of income from business or profession other than speculative business and specified business
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    /// <summary>
                    /// Class of Computation of income from speculative business
                    /// </summary>
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    /// <summary>
                    /// Class of  Computation of income from specified business under section 35AD
                    /// </summary>
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                    /// <summary>
                    /// Properties of Income chargeable under the head 'Profits and gains of business or profession
                    /// </summary>
                    public Int64 IncChrgUnHdProftGain { get; set; }

                    /// <summary>
                    /// Class of BusSetoffcurrYrJson
                    /// </summary>
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }

                    /// <summary>
                    /// Class of BusSetoffcurrYrJson
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        /// <summary>
                        /// Properties of Loss set-off against business loss
                        /// </summary>
                        public Int64 LossSetOffOnBusLoss { get; set; }
                        /// <summary>
                        /// Properties of Speculative income
                        /// </summary>
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        /// <summary>
                        /// Properties of Specified income
                        /// </summary>
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }

                        /// <summary>
                        /// Properties of Total loss of current year set off against current year business income 
                        /// </summary>
                        public Int64 TotLossSetOffOnBus { get; set; }
                        /// <summary>
                        /// Properties of Loss remaining after set off
                        /// </summary>
                        public Int64 LossRemainSetOffOnBus { get; set; }

                        /// <summary>
                        /// Class of BusSetoffcurrYrJson
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            /// <summary>
                            /// Properties of Income of current year under that head
                            /// </summary>
                            public Int64 IncOfCurYrUnderThatHead { get; set; }
                            /// <summary>
                            /// Properties of Set-off of Loss
                            /// </summary>
                            public Int64 BusLossSetoff { get; set; }
                            /// <summary>
                            /// Properties of Income of current year (after set-off)
                            /// </summary>
                            public Int64 IncOfCurYrAfterSetOff { get; set; }
                        }
                    }

                    /// <summary>
                    /// Class of Computation of income from business or profession other than speculative business and specified business
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        /// <summary>
                        /// Properties of Profit Before Tax
                        /// </summary>
                        public Int64 ProfBfrTaxPL { get; set; }
                        /// <summary>
                        /// Properties of Net Profit or Loss from speculative business
                        /// </summary>
                        public Int64 NetPLFromSpecBus { get; set; }
                        /// <summary>
                        /// Properties of  Net Profit or Loss from specified business
                        /// </summary>
                        public Int64 NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// Income credited to P& L but chargeable to tax under other head of income
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        /// <summary>
                        /// Properties of Profit or loss belonging to Sec 47(iv), (v), Ch XII or G or other sections u/s 115BBF, 115BBG
                        /// </summary>
                        public Int64 PLUs44sChapXIIGOthrUs115B { get; set; }
                        /// <summary>
                        /// Properties of Profit and Loss Including Referred Section
                        /// </summary>
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        /// <summary>
                        /// Properties of Total Profit from Activities Covered u/s 115BBF
                        /// </summary>
                        public Int64 TotalProfitFrmActCvrd { get; set; }
                        /// <summary>
                        /// Properties of Profit from Activity covered under section 115BBF
                        /// </summary>
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        /// <summary>
                        /// Properties of Income credited to Profit and Loss account and chargeable to tax under other heads of income
                        /// </summary>
                        public IncCredPLJson IncCredPL { get; set; }
                        /// <summary>
                        /// Properties of Balance of profit or loss other than from speculative business and specified business
                        /// </summary>
                        public Int64 BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// Expenses debited to Profit and Loss account but allowable under other head of income
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeJson ExpDebToPLOthHeadDtls { get; set; }
                        /// <summary>
                        /// Expenses debited to Profit and Loss account attributable to exempt income 
                        /// </summary>
                        public Int64 ExpDebToPLExemptInc { get; set; }
                        /// <summary>
                        /// Expenses debited to Profit and Loss account attributable to exempt income disallowed under section 14A
                        /// </summary>
                        public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        /// <summary>
                        /// Total amount of expenses debited to Profit and Loss account 
                        /// </summary>
                        public Int64 TotExpDebPL { get; set; }
                        /// <summary>
                        /// Adjusted Profit or Loss as Per IT Act (i + ii)
                        /// </summary>
                        public Int64 AdjustedPLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// Depreciation, if any, debited to Profit and Loss account better as per Companies Act, 2013 (D)
                        /// </summary>
                        public Int64 DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// Depreciation allowable as per section 32(1)(ii) & 32(1)(i)
                        /// </summary>
                        public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                        /// <summary>
                        /// Adjusted Profit or Loss (iv - v)
                        /// </summary>
                        public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 36
                        /// </summary>
                        public Int64 AmtDebPLDisallowUs36 { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 37
                        /// </summary>
                        public Int64 AmtDebPLDisallowUs37 { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 40(a)
                        /// </summary>
                        public Int64 AmtDebPLDisallowUs40 { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 40A
                        /// </summary>
                        public Int64 AmtDebPLDisallowUs40A { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 43B
                        /// </summary>
                        public Int64 AmtDebPLDisallowUs43B { get; set; }
                        /// <summary>
                        /// Interest disallowable under section 23 of the MSME Act
                        /// </summary>
                        public Int64 InterestDisAllowUs23SMEAct { get; set; }
                        /// <summary>
                        /// Deemed income under section 41
                        /// </summary>
                        public Int64 DeemIncUs41 { get; set; }
                        /// <summary>
                        /// Deemed income under section 33AB, 80HHD or 80-IA
                        /// </summary>
                        public Int64 DeemIncUs3380HHD80IA { get; set; }
                        /// <summary>
                        /// Deemed income under section 32AC
                        /// </summary>
                        public Int64 DeemIncUs32AC { get; set; }
                        /// <summary>
                        /// Deemed income under section 32AD
                        /// </summary>
                        public Int64 DeemIncUs32AD { get; set; }

                        /// <summary>
                        /// Deemed income under section 33AB
                        /// </summary>
                        public Int64 DeemIncUs33AB { get; set; }
                        /// <summary>
                        /// Deemed income under section 33ABA
                        /// </summary>
                        public Int64 DeemIncUs33ABA { get; set; }
                        /// <summary>
                        /// Deemed income under section 35ABA
                        /// </summary>
                        public Int64 DeemIncUs35ABA { get; set; }

                        /// <summary>
                        /// Deemed income under section 35ABB
                        /// </summary>
                        public Int64 DeemIncUs35ABB { get; set; }
                        /// <summary>
                        /// Deemed income under section 35AC
                        /// </summary>
                        public Int64 DeemIncUs35AC { get; set; }
                        /// <summary>
                        /// Deemed income under section 40A(3A)
                        /// </summary>
                        public Int64 DeemIncUs40A3A { get; set; }
                        /// <summary>
                        /// Deemed income under section 33AC
                        /// </summary>
                        public Int64 DeemIncUs33AC { get; set; }
                        /// <summary>
                        /// Deemed income under section 72A
                        /// </summary>
                        public Int64 DeemIncUs72A { get; set; }

                        /// <summary>
                        /// Deemed income under section 80HHD
                        /// </summary>
                        public Int64 DeemIncUs80HHD { get; set; }
                        /// <summary>
                        /// Deemed income under section 80-IA
                        /// </summary>
                        public Int64 DeemIncUs80IA { get; set; }
                        /// <summary>
                        /// Deemed income under section 43CA
                        /// </summary>
                        public Int64 DeemIncUs43CA { get; set; }


                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 28 to 44DB
                        /// </summary>
                        public Int64 OthItemDisallowUs28To44DB { get; set; }
                        /// <summary>
                        /// Any other income (Not Included in column 3)
                        /// </summary>
                        public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                        /// <summary>
                        /// Expenditure of personnel disallowed under section 40A(7)
                        /// </summary>
                        public Int64 SalaryExpDisallowPL { get; set; }
                        /// <summary>
                        /// Expenditure of personnel disallowed under section 40A(9)
                        /// </summary>
                        public Int64 BonusExpDisallowPL { get; set; }
                        /// <summary>
                        /// Commission or remuneration paid/due to non resident prohibited under section 40A(2)(b) 
                        /// </summary>
                        public Int64 CommissionExpDisallowPL { get; set; }
                        /// <summary>
                        /// Interest expense disallowed under section 40A(2)(b) 
                        /// </summary>
                        public Int64 InterestExpDisallowPL { get; set; }
                        /// <summary>
                        /// Any other inadmissible expenditure
                        /// </summary>
                        public Int64 OthersExpDisallowPL { get; set; }
                        /// <summary>
                        /// Increase in profit or decrease in loss on account of difference in method of accounting provided in Income Computation and Disclosure Standards (ICDS) as per section 43CA
                        /// </summary>
                        public Int64 IncProfDecLossAccICDSAdj { get; set; }
                        /// <summary>
                        /// Total amount to be added to net profit
                        /// </summary>
                        public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }

                        /// <summary>
                        /// Any amount deductible under section 32(1)(iii)
                        /// </summary>
                        public Int64 DeductUs32_1_iii { get; set; }
                        /// <summary>
                        /// Any amount deductible under section 32AD
                        /// </summary>
                        public Int64 DeductUs32AD { get; set; }
                        /// <summary>
                        /// Excess of amount debited to profit and loss account over deduction allowable under section 33AB, etc. (Relevant previous year - year of deduction)
                        /// </summary>
                        public Int64 DebPLUs35ExcessAmt { get; set; }
                        /// <summary>
                        ///Disallowance under section 40(a)(ia) in preceeding previous year now allowable
                        /// </summary>
                        public Int64 AmtDisallUs40NowAllow { get; set; }
                        /// <summary>
                        /// Disallowance under section 43B in preceeding previous year now allowable
                        /// </summary>
                        public Int64 AmtDisallUs43BNowAllow { get; set; }
                        /// <summary>
                        /// Property for Any other amount allowable as deduction
                        /// </summary>
                        public Int64 AnyOthAmtAllDeduct { get; set; }
                        /// <summary>
                        /// Decrease in profit or increase in loss on account of difference in method of accounting provided in Income Computation and Disclosure Standards (ICDS) as per section 43CA in the previous year
                        /// </summary>
                        public Int64 DecProfIncLossAccICDSAdj { get; set; }

                        /// <summary>
                        /// Total Deduction
                        /// </summary>
                        public Int64 TotDeductionAmts { get; set; }
                        /// <summary>
                        /// Properties of Profit or loss after adjustment for deductions
                        /// </summary>
                        public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Deemed profits of business as per section 44AD, 44AE, 44B, 44BB, 44BBA, 44D, 44DA, 44DB or any other section
                        /// </summary>
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        /// <summary>
                        /// Net Profit or Loss After Adjustments 
                        /// </summary>
                        public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Deemed income arising from any transfer of an unquoted share (or Net profit or Loss After Adjustments - Column 45)
                        /// </summary>
                        public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession included in column 48
                        /// </summary>
                        public Int64 ChrgblIncUndrRule7 { get; set; }
                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession included in column 48
                        /// </summary>
                        public Int64 DeemedChrgblIncUndrRule7A { get; set; }
                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession included in column 48
                        /// </summary>
                        public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession included in column 48
                        /// </summary>
                        public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession included in column 48
                        /// </summary>
                        public Int64 DeemedChrgblIncUndrRule8 { get; set; }

                        /// <summary>
                        /// Income chargeable under the head Profit and gains of business or profession other than included in column 48
                        /// </summary>
                        public Int64 IncomeOtherThanRule { get; set; }
                        /// <summary>
                        ///Balance income deemed to be derived from the eligible business referred to in SPACE
                        /// </summary>
                        public Int64 BalIncDeemedFrmAgri { get; set; }

                    }

                    /// <summary>
                    /// Class for Computation of income from specified business under section 35AD
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        /// <summary>
                        /// Net Profit/(Loss) from specified business as per IT act 
                        /// </summary>
                        public Int64 NetPLFrmSpecifiedBus { get; set; }
                        /// <summary>
                        /// Amounts debited to profit and loss account, being the items of expenses disallowed under section 28 to 44DB
                        /// </summary>
                        public Int64 AddSec28to44DB { get; set; }
                        /// <summary>
                        /// Deductions under section 28 to 44DB other than deduction under section 35AD
                        /// </summary>
                        public Int64 DedSec28to44DBOTDedSec35AD { get; set; }
                        /// <summary>
                        /// Profit or loss from specified business
                        /// </summary>
                        public Int64 ProfitLossSpecifiedBusiness { get; set; }
                        /// <summary>
                        /// Deductions in respect of expenditure
                        /// </summary>
                        public Int64 DedSec35AD { get; set; }
                        /// <summary>
                        /// Profit/(Loss) from specified business chargeable under the head 'Profits and gains of business or profession
                        /// </summary>
                        public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                        ///<summary>
                        /// Class for DedUs35ADSubSec5Dtls Details
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                        ///<summary>
                        /// Class for DedUs35ADSubSec5Dtls Details
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            /// <summary>
                            /// Section details
                            /// </summary>
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    /// <summary>
                    /// Class of Computation of income from speculative business
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        /// <summary>
                        /// Net Profit/(Loss) from speculative business as per IT act 
                        /// </summary>
                        public Int64 NetPLFrmSpecBus { get; set; }
                        /// <summary>
                        /// Addition u/s 28 to 44DB
                        /// </summary>
                        public Int64 AdditionUs28to44DB { get; set; }
                        /// <summary>
                        /// Deduction u/s 28 to 44DB
                        /// </summary>
                        public Int64 DeductUs28to44DB { get; set; }
                        /// <summary>
                        /// Profit or Loss from speculative business before set of brought forward business losses of earlier years 
                        /// </summary>
                        public Int64 AdjustedPLFrmSpecuBus { get; set; }
                    }
                    /// <summary>
                    /// Class of Deemed profits of business
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        /// <summary>
                        /// Deemed profit under section 44AD
                        /// </summary>
                        public Int64 Section44AD { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44ADA
                        /// </summary>
                        public Int64 Section44ADA { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44AE
                        /// </summary>
                        public Int64 Section44AE { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44B
                        /// </summary>
                        public Int64 Section44B { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44BB
                        /// </summary>
                        public Int64 Section44BB { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44BBA
                        /// </summary>
                        public Int64 Section44BBA { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44D
                        /// </summary>
                        public Int64 Section44D { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44DA
                        /// </summary>
                        public Int64 Section44DA { get; set; }
                        /// <summary>
                        /// Deemed profit under section 44DB
                        /// </summary>
                        public Int64 Section44DB { get; set; }
                        /// <summary>
                        /// Deemed profit under First Schedule of Income Tax Act or other sections
                        /// </summary>
                        public Int64 FirstSchTActOther { get; set; }
                        /// <summary>
                        /// Total deemed profit
                        /// </summary>
                        public Int64 TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Depreciation allowable under section 32 of the IT Act
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        /// <summary>
                        ///Depreciation allowable under section 32(1)(ii) of I.T. Act
                        /// </summary>
                        public Int64 DepreciationAllowUs32_1_ii { get; set; }
                        /// <summary>
                        /// Depreciation allowable under section 32(1)(i) of I.T. Act
                        /// </summary>
                        public Int64 DepreciationAllowUs32_1_i { get; set; }
                        /// <summary>
                        ///Total Depreciation under the Income-Tax Act, 1961
                        /// </summary>
                        public Int64 TotDeprAllowITAct { get; set; }
                    }

                    /// <summary>
                    /// Income from business or profession treated as income from some other source (Heads Of Income)
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        /// <summary>
                        /// property for HouseProperty
                        /// </summary>
                        public Int64 HouseProperty { get; set; }
                        /// <summary>
                        /// property for CapitalGains
                        /// </summary>
                        public Int64 CapitalGains { get; set; }
                        /// <summary>
                        /// property for OtherSources
                        /// </summary>
                        public Int64 OtherSources { get; set; }
                        /// <summary>
                        /// property for Dividend
                        /// </summary>
                        public Int64 Dividend { get; set; }
                        /// <summary>
                        /// property for OtherThanDividend
                        /// </summary>
                        public Int64 OtherThanDividend { get; set; }
                        /// <summary>
                        /// property for UnderSec115BBF
                        /// </summary>
                        public Int64 UnderSec115BBF { get; set; }
                        /// <summary>
                        /// property for UnderSec115BBG
                        /// </summary>
                        public Int64 UnderSec115BBG { get; set; }
                    }

                    /// <summary>
                    /// Profit from activity covered under section 115BBF
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {
                        /// <summary>
                        /// property for ProfitFrmActCvrdUndrRule7
                        /// </summary>
                        public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
                        /// <summary>
                        /// property for ProfitFrmActCvrdUndrRule7A
                        /// </summary>
                        public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
                        /// <summary>
                        /// property for ProfitFrmActCvrdUndrRule7B1
                        /// </summary>
                        public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        /// <summary>
                        /// property for ProfitFrmActCvrdUndrRule7B1A
                        /// </summary>
                        public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        /// <summary>
                        /// property for ProfitFrmActCvrdUndrRule8
                        /// </summary>
                        public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Profit and Loss Including Referred Section
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44AD
                        /// </summary>
                        public Int64 ProfitLossUs44AD { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44ADA
                        /// </summary>
                        public Int64 ProfitLossUs44ADA { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44AE
                        /// </summary>
                        public Int64 ProfitLossUs44AE { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44B
                        /// </summary>
                        public Int64 ProfitLossUs44B { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44BB
                        /// </summary>
                        public Int64 ProfitLossUs44BB { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44BBA
                        /// </summary>
                        public Int64 ProfitLossUs44BBA { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44D
                        /// </summary>
                        public Int64 ProfitLossUs44D { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44DA
                        /// </summary>
                        public Int64 ProfitLossUs44DA { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44DB
                        /// </summary>
                        public Int64 ProfitLossUs44DB { get; set; }
                        /// <summary>
                        /// Property for Profit and Loss under UsU/s 44 AD / 44B / 44BB / 44BBB/ Chapter XII-G/115BBF,115BBG
                        /// </summary>
                        public Int64 FirstSchITActOthr115B { get; set; }
                    }

                    /// <summary>
                    /// Income credited to Profit and Loss account and chargeable to tax under other heads of income
                    /// </summary>
                    public class IncCredPLJson
                    {
                        /// <summary>
                        /// Income from the share of firm residing in India
                        /// </summary>
                        public Int64 FirmShareInc { get; set; }
                        /// <summary>
                        /// Income of family received as a share from AOP or BOI, namely, the aggregate income after giving effect to the income taxable under section 86
                        /// </summary>
                        public Int64 AOPBOISharInc { get; set; }
                        /// <summary>
                        /// List of Other Exempt Income
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        /// <summary>
                        /// Total amount of other exempt income
                        /// </summary>
                        public Int64 OthExempInc { get; set; }
                        /// <summary>
                        /// Total exempt income
                        /// </summary>
                        public Int64 TotExempInc { get; set; }
                        /// <summary>
                        /// List of Other Exempt Income
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            /// <summary>
                            ///  Name of other Revenue
                            /// </summary>
                            public string OperatingRevenueName { get; set; }
                            /// <summary>
                            /// Amount of other Revenue
                            /// </summary>
                            public Int64 OperatingRevenueAmt { get; set; }
                        }
                    }

                }
                #endregion Class Corporate Schedule BP

                #region Class Schedule DPM(Corporate Schedule DPM)
                /// <summary>
                /// Class of Corp.Schedule DPM
                /// </summary>
                public class ScheduleDPMJson
                {
                    /// <summary>
                    /// Class of Plant and Machinery
                    /// </summary>
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    /// <summary>
                    /// Class of Plant and Machinery
                    /// </summary>
                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate Details for 15%
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        /// <summary>
                        /// Rate Details for 30%
                        /// </summary>
                        public RateDtlsJSon Rate30 { get; set; }
                        /// <summary>
                        /// Rate Details for 40%
                        /// </summary>
                        public RateDtlsJSon Rate40 { get; set; }

                        /// <summary>
                        /// Rate Details for 45%
                        /// </summary>
                        public Rate45DtlsJSon Rate45 { get; set; }

                        /// <summary>
                        /// Rate Details for 15%
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            /// <summary>
                            /// Class of Depreciation Detail for DPM
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }

                        /// <summary>
                        /// Rate Details for 45%
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            /// <summary>
                            /// Class of Depreciation Detail for DPM
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                            /// <summary>
                            /// Class of Depreciation Detail for DPM
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                /// <summary>
                                /// Property of Property WDV as on 01st day of April 2022
                                /// </summary>
                                public Int64 WDVFirstDay { get; set; }
                                /// <summary>
                                /// Property of WDV as on 01st day of April 2022
                                /// </summary>
                                public Int64 RealizationTotalPeriod { get; set; }
                                /// <summary>
                                /// Property of Depreciation amount for the entire previous year (Column 6 * Column 7)
                                /// </summary>
                                public Int64 FullRateDeprAmt { get; set; }
                                /// <summary>
                                /// Property of Depreciation @ full rate (Column 8+Column 11) - 7.6 change made
                                /// </summary>
                                public Int64 DepreciationAtFullRate { get; set; }
                                /// <summary>
                                /// Property of Additional Depreciation @ 20%(for old/new machinery purchased &lt;=180 days)
                                /// </summary>
                                public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                                /// <summary>
                                /// Property of Additional Depreciation @ 10% (for old/new machinery purchased &gt; 180 days)
                                /// </summary>
                                public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                                /// <summary>
                                /// Property of TOTAL DEPRECIATION
                                /// </summary>
                                public Int64 TotalDepreciation { get; set; }
                                /// <summary>
                                /// Property of Depreciation not allowed under proportionate disallowance u/s 38(2)
                                /// </summary>
                                public Int64 DepDisAllowUs38_2 { get; set; }
                                /// <summary>
                                /// Property of Net aggregate depreciation (13+14) - NGDP WAS CHANGED TO NADWDV
                                /// </summary>
                                public Int64 NetAggregateDepreciation { get; set; }
                                /// <summary>
                                /// Property of Proportionate Aggregtate Depreciation (legarithm&lt;0 ?0:value)
                                /// </summary>
                                public Int64 ProportionateAggDepreciation { get; set; }
                                /// <summary>
                                /// Property of Expenditure on transfer of asset (including land)
                                /// </summary>
                                public Int64 ExpdrOnTrforSaleAsset { get; set; }
                                /// <summary>
                                /// Property of Any capital gains under section 50
                                /// </summary>
                                public Int64 CapGainUs50 { get; set; }
                                /// <summary>
                                /// Property of Written Down Value
                                /// </summary>
                                public Int64 WDVLastDay { get; set; }
                            }
                        }

                        /// <summary>
                        /// Class of Depreciation Detail for DPM
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            /// <summary>
                            ///Property of Written Down Value for WDV greater than One year(for 30%/40%)
                            /// </summary>
                            public Int64 WDVFirstDay { get; set; }
                            /// <summary>
                            /// Property of Adjustment of WDV as per sub sec1 of section 115BAD
                            /// </summary>
                            public Int64 AdjustAccTax115BADAmt { get; set; }
                            /// <summary>
                            /// Property of Adjustment Adjusted WDV on the first day as per sub-section(2) of Section 115BAD
                            /// </summary>
                            public Int64 AdjustedWDVFirstDay { get; set; }
                            /// <summary>
                            /// Property of ? Those purchased for more than 180 days prior to date on which previous year ends
                            /// </summary>
                            public Int64 AdditionsGrThan180Days { get; set; }
                            /// <summary>
                            /// Property of Total period for which used during the year.(assets purchased on /before 15th August,2019)
                            /// </summary>
                            public Int64 RealizationTotalPeriod { get; set; }
                            /// <summary>
                            /// Property of Depreciation for full year* upto previous year 2020-21(for 30%/40%)
                            /// </summary>
                            public Int64 FullRateDeprAmt { get; set; }
                            /// <summary>
                            /// Property of ? Those purchased for less than 180 days prior to date on which previous year ends
                            /// </summary>
                            public Int64 AdditionsLessThan180Days { get; set; }
                            /// <summary>
                            /// Property of Period for which assets used during the year.(for 30%/40%)
                            /// </summary>
                            public Int64 RealizationPeriodDuringYear { get; set; }
                            /// <summary>
                            /// Property of Depreciation for half year* (for 30%/40%)
                            /// </summary>
                            public Int64 HalfRateDeprAmt { get; set; }
                            /// <summary>
                            /// Property of Depreciation @ full rate (8 + 11) - for 45% not valid (for 30%/40%)
                            /// </summary>
                            public Int64 DepreciationAtFullRate { get; set; }
                            /// <summary>
                            /// Property of Depreciation @ half rate (9 + 12) - for 45% not valid (for 30%/40%)
                            /// </summary>
                            public Int64 DepreciationAtHalfRate { get; set; }
                            /// <summary>
                            /// Property of Additional Depreciation 20% on W.D.V for those machinery purchased for more than 180 days prior to date on which previous year ends (for 45%)
                            /// </summary>
                            public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                            /// <summary>
                            /// Property of Additional Depreciution @ 20% for - current year additions 
                            /// </summary>
                            public Int64 AddlnDeprDuringYearAdditions { get; set; }//only for 30%/40%
                            /// <summary>
                            /// Property of Additional Depreciation 10% on W.D.V for those machinery purchased for less than 180 days prior to date on which previous year ends
                            /// </summary>
                            public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                            /// <summary>
                            /// Property of TOTAL DEPRECIATION
                            /// </summary>
                            public Int64 TotalDepreciation { get; set; }
                            /// <summary>
                            /// Property of Depreciation not allowed under proportionate disallowance u/s 38(2) (for 30%/40%)
                            /// </summary>
                            public Int64 DepDisAllowUs38_2 { get; set; }
                            /// <summary>
                            /// Property of Net aggregate depreciation (13+14)
                            /// </summary>
                            public Int64 NetAggregateDepreciation { get; set; }
                            /// <summary>
                            /// Property of Proportionate Aggregtate Depreciation (legarithm&lt;0 ?0:value)
                            /// </summary>
                            public Int64 ProportionateAggDepreciation { get; set; }
                            /// <summary>
                            /// Property of Expenditure on transfer of asset (including land)
                            /// </summary>
                            public Int64 ExpdrOnTrforSaleAsset { get; set; }
                            /// <summary>
                            /// Property of Any capital gains under section 50
                            /// </summary>
                            public Int64 CapGainUs50 { get; set; }
                            /// <summary>
                            /// Property of Written Down Value
                            /// </summary>
                            public Int64 WDVLastDay { get; set; }
                        }
                    }

                }
                #endregion Class Schedule DPM(Corporate Schedule DPM)
            }
        }
    }
}
