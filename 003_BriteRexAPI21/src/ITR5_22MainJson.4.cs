/*
 * Holds tax-return data as nested classes that Newtonsoft.Json writes to JSON and reads back. The
 * data covers stock quantities, the house-property schedule, the business-profit computation and
 * the depreciation schedules, and each nested property becomes a nested JSON object. Two
 * mechanisms trim the output. JsonProperty with NullValueHandling.Ignore drops a property whose
 * value is null. A public bool method named ShouldSerialize plus a property name is found by that
 * name, and the property is skipped when the method returns false. Neither affects reading: a key
 * missing from the input leaves its property at its default, 0 or null.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
         public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_OIJSon     
                {
                    public partial class AmtDisall43BJson
                    {
                        public partial class AmtUs43BJson
                        {
                            /// <summary>
                            /// These amounts are plain longs with no ShouldSerialize method, so a
                            /// zero is still written as 0. Nothing in this class keeps TotAmtUs43b
                            /// equal to the sum of the other two, so whoever fills the object must
                            /// set it consistently.
                            /// </summary>
                            public long LeaveEncashPayable { get; set; }

                            public long RailwayAsstsPyble { get; set; }

                            public long TotAmtUs43b { get; set; }
                        }
                    }

                    /// <summary>
                    /// Wrapper with a single property, which adds one extra level of JSON object
                    /// around the excise, customs and VAT data.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        /// <summary>
                        /// This property has no null-handling attribute, so whether an unset value
                        /// is written as null or left out depends on the serializer settings in
                        /// use.
                        /// </summary>
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }

                /// <summary>
                /// Quantitative details, split into a trading branch and a manufacturing branch.
                /// Both branches reuse QuantitDetJson rows.
                /// </summary>
                public class PARTA_QDJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore lets a return carry only one branch: leave the
                    /// other null and its key disappears from the JSON.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    /// <summary>
                    /// A single list of stock rows. The JSON shape is TradingConcern: { QuantitDet:
                    /// [ ... ] }.
                    /// </summary>
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// No null attribute, so whether an unset list is written as null depends
                        /// on the serializer settings. An empty list is written as [].
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }

                    /// <summary>
                    /// Raw materials and finished or by-products are kept in separate lists. Each
                    /// list sits under its own wrapper object rather than directly under
                    /// ManfactrConcern.
                    /// </summary>
                    public class ManfactrconcernJSon
                    {
                        /// <summary>
                        /// Raw-material rows go here, and finished-goods rows go under
                        /// FinishrByProd. Both use the same row type, so a field meaningful to only
                        /// one branch still exists on every row.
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
                    /// One stock line. Only PrevYrConsum, PrevyrManfact, yldFinisProd and
                    /// PercentYld are conditional. The remaining numeric fields are always written,
                    /// even as 0. Nothing here checks that the closing stock agrees with the
                    /// opening stock, purchases and sales.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }

                        public string UnitOfMeasure { get; set; }

                        public long OpeningStock { get; set; }

                        public long PurchaseQty { get; set; }

                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this method by name just before writing
                        /// PrevYrConsum. It returns true for any nonzero value, negatives included,
                        /// so only exactly 0 is left out. For example, 0 gives no key, while 12
                        /// gives "PrevYrConsum": 12. Renaming the property without renaming this
                        /// method breaks the pairing silently, and the field is then always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()

                        {
                            if (PrevYrConsum != 0)
                                return true;

                            else
                                return false;
                        }


                        /// <summary>
                        /// Same rule as PrevYrConsum: the key appears only when the value is
                        /// nonzero.
                        /// </summary>
                        public long PrevyrManfact { get; set; }
                        /// <summary>
                        /// Returns false only for 0, so a trading row, which typically has no
                        /// manufacture figure, keeps the key out of its JSON.
                        /// </summary>
                        public bool ShouldSerializePrevyrManfact()

                        {
                            if (PrevyrManfact != 0)
                                return true;

                            else
                                return false;
                        }


                        public long SaleQty { get; set; }

                        public long ClgStock { get; set; }

                        /// <summary>
                        /// The lowercase first letter is kept as is. The method below must match it
                        /// exactly, letter case included, or Newtonsoft.Json will not pair them.
                        /// </summary>
                        public long yldFinisProd { get; set; }
                        /// <summary>
                        /// Suppresses the key when the yield is exactly 0. For example, a
                        /// raw-material row with yldFinisProd = 0 writes no yldFinisProd key.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd()

                        {
                            if (yldFinisProd != 0)
                                return true;

                            else
                                return false;
                        }


                        /// <summary>
                        /// Stored as a long, so only whole-number percentages fit. A yield such as
                        /// 92.5 has to be rounded before it is assigned.
                        /// </summary>
                        public long PercentYld { get; set; }
                        /// <summary>
                        /// Returns true for any nonzero percentage. A PercentYld of 0 produces no
                        /// key.
                        /// </summary>
                        public bool ShouldSerializePercentYld()

                        {
                            if (PercentYld != 0)
                                return true;

                            else
                                return false;
                        }


                        /// <summary>
                        /// Always written, even when 0, because it has no ShouldSerialize method.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// The house-property schedule: a list of properties, each with its address,
                /// ownership, tenants and rent computation, followed by two schedule-level totals.
                /// </summary>
                public class ScheduleHPJson
                {
                    /// <summary>
                    /// HP property detail
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }

                    public class PropertyDetailsJson
                    {
                        /// <summary>
                        /// Serial number of the property within PropertyDetails. Nothing here
                        /// checks that it is unique or in sequence.
                        /// </summary>
                        public long HPSNo { get; set; }

                        /// <summary>
                        /// When the address object is null, the key is omitted rather than written
                        /// as null.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                        /// <summary>
                        /// Holds two postal codes, each suppressed on its own. PinCode is numeric
                        /// and dropped at 0. ZipCode is text and dropped when null or empty. If
                        /// both are set, both keys are written, because nothing forces a choice
                        /// between them.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }

                            public string CityOrTownOrDistrict { get; set; }

                            public string StateCode { get; set; }

                            public string CountryCode { get; set; }

                            public long PinCode { get; set; }
                            /// <summary>
                            /// Returns false only when PinCode is 0, which is also its value when
                            /// never assigned. Giving a PinCode of 0 is therefore the same as
                            /// giving none.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }

                            public string ZipCode { get; set; }
                            /// <summary>
                            /// IsNullOrEmpty treats null and "" alike, so both leave out the key. A
                            /// string of spaces is not empty, so it would still be written.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }

                        }

                        /// <summary>
                        /// Always written, including a null value if the serializer settings allow
                        /// nulls.
                        /// </summary>
                        public string PropertyOwner { get; set; }

                        /// <summary>
                        /// Ignore drops only null. An empty string is still written as
                        /// "PropertyOwnerOther": "", unlike ZipCode, which suppresses both.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }

                        /// <summary>
                        /// A free string flag. This class does not tie it to whether CoOwners is
                        /// filled.
                        /// </summary>
                        public string PropCoOwnedFlg { get; set; }

                        /// <summary>
                        /// A double with no ShouldSerialize method, so 0 is written. The co-owner
                        /// percentage below is a float and is dropped at 0, so the two share fields
                        /// behave differently.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }

                        /// <summary>
                        /// A null list is omitted. An empty list is still written as [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }

                        /// <summary>
                        /// One co-owner. PAN and Aadhaar are each dropped when null or empty, so a
                        /// row can carry either one, both or neither.
                        /// </summary>
                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }

                            public string NameCoOwner { get; set; }

                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// Returns false for null or "". Any other string, whether well formed
                            /// or not, is written.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (string.IsNullOrEmpty(PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }

                            public string Aadhaar_CoOwner { get; set; }
                            /// <summary>
                            /// Same rule as the PAN check: the key appears only for a non-empty
                            /// string.
                            /// </summary>
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// A float, whereas the owner's own share is a double. Moving a value
                            /// between the two can change it slightly.
                            /// </summary>
                            public float PercentShareProperty { get; set; }
                            /// <summary>
                            /// Uses an exact equality test against 0. Any nonzero value, however
                            /// small (for example 0.001), is written, and only an exact zero is
                            /// dropped.
                            /// </summary>
                            public bool ShouldSerializePercentShareProperty()
                            {
                                if (PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// A free string with a lowercase first letter, kept as is. Nothing here
                        /// ties it to whether TenantDetails or Rentdetails is filled.
                        /// </summary>
                        public string ifLetOut { get; set; }

                        /// <summary>
                        /// A null list is omitted. An empty list is written as [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }

                        /// <summary>
                        /// One tenant. PAN, Aadhaar and PANTAN are each suppressed when null or
                        /// empty, so an identifier that was not supplied produces no key.
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }

                            public string NameofTenant { get; set; }

                            public string PANofTenant { get; set; }
                            /// <summary>
                            /// Returns true only for a non-empty string.
                            /// </summary>
                            public bool ShouldSerializePANofTenant()
                            {
                                if (string.IsNullOrEmpty(PANofTenant))
                                    return false;
                                else
                                    return true;
                            }

                            public string AadhaarofTenant { get; set; }
                            /// <summary>
                            /// Same rule as PANofTenant.
                            /// </summary>
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (string.IsNullOrEmpty(AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }

                            public string PANTANofTenant { get; set; }
                            /// <summary>
                            /// Same rule as the other identifiers: "" and null both leave out the
                            /// key.
                            /// </summary>
                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (string.IsNullOrEmpty(PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// When Rentdetails is null its key is dropped. This allows a property with
                        /// no rent computation.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        /// <summary>
                        /// The rent computation steps are stored as separate plain values. This
                        /// class computes none of them, so BalanceALV, TotalDeduct, IncomeOfHP and
                        /// the other totals must be filled consistently by the caller. Every field
                        /// except ArrearsUnrealizedRentRcvd is written even when 0.
                        /// </summary>
                        public class RentdetailsJson
                        {
                            public long AnnualLetableValue { get; set; }

                            public long RentNotRealized { get; set; }

                            public long LocalTaxes { get; set; }

                            public long TotalUnrealizedAndTax { get; set; }

                            public long BalanceALV { get; set; }

                            public long AnnualOfPropOwned { get; set; }

                            public long ThirtyPercentOfBalance { get; set; }

                            public long IntOnBorwCap { get; set; }

                            public long TotalDeduct { get; set; }

                            public long ArrearsUnrealizedRentRcvd { get; set; }
                            /// <summary>
                            /// Returns true for any nonzero amount. An arrears figure of 0 produces
                            /// no key, while 5000 produces "ArrearsUnrealizedRentRcvd": 5000.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()

                            {
                                if (ArrearsUnrealizedRentRcvd != 0)
                                    return true;

                                else
                                    return false;
                            }


                            /// <summary>
                            /// A long, so it can hold a negative result. It is always written.
                            /// </summary>
                            public long IncomeOfHP { get; set; }
                        }
                    }

                    /// <summary>
                    /// Schedule-level amount, written alongside the property list rather than
                    /// inside any single property.
                    /// </summary>
                    public long PassThroghIncome { get; set; }

                    /// <summary>
                    /// A stored total. Nothing here sums it from the IncomeOfHP values of each
                    /// property.
                    /// </summary>
                    public long TotalIncomeChargeableUnHP { get; set; }
                }

                /// <summary>
                /// The business-profit schedule. Its four property groups are the main computation,
                /// the specified-business block, the speculative-business block and the
                /// current-year set-off. The helper types are nested inside this class and shared
                /// among those groups.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    /// <summary>
                    /// The main computation object. It has no null attribute, so how an unset value
                    /// is written depends on the serializer settings.
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }

                    /// <summary>
                    /// A flat run of long amounts making up the profit computation, plus a few
                    /// sub-objects. None of the totals (TotExpDebPL, TotAfterAddToPLDeprOthSpecInc,
                    /// TotDeductionAmts and others) is computed here, so each must be set by the
                    /// caller.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }

                        public long NetPLFromSpecBus { get; set; }

                        public long NetProfLossSpecifiedBus { get; set; }

                        /// <summary>
                        /// Uses the income variant of the heads type, which includes Dividend and
                        /// OtherThanDividend. The expense side below uses a separate type without
                        /// those two fields.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }

                        public long PLUs44sChapXIIGOthrUs115B { get; set; }

                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }

                        public long TotalProfitFrmActCvrd { get; set; }

                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }

                        public IncCredPLJson IncCredPL { get; set; }

                        public long BalancePLOthThanSpecBus { get; set; }

                        /// <summary>
                        /// The only sub-object in this class that is dropped when null. The others
                        /// follow the serializer settings.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }

                        public long ExpDebToPLExemptInc { get; set; }

                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                        public long TotExpDebPL { get; set; }

                        public long AdjustedPLOthThanSpecBus { get; set; }

                        public long DepreciationDebPLCosAct { get; set; }

                        /// <summary>
                        /// Holds the depreciation allowed in two parts plus their total.
                        /// </summary>
                        public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }

                        public long AdjustPLAfterDeprOthSpecInc { get; set; }

                        public long AmtDebPLDisallowUs36 { get; set; }

                        public long AmtDebPLDisallowUs37 { get; set; }

                        public long AmtDebPLDisallowUs40 { get; set; }

                        public long AmtDebPLDisallowUs40A { get; set; }

                        public long AmtDebPLDisallowUs43B { get; set; }

                        public long InterestDisAllowUs23SMEAct { get; set; }

                        public long DeemIncUs41 { get; set; }

                        public long DeemIncUs3380HHD80IA { get; set; }

                        public long DeemIncUs32AC { get; set; }

                        public long DeemIncUs32AD { get; set; }

                        public long DeemIncUs33AB { get; set; }

                        public long DeemIncUs33ABA { get; set; }

                        public long DeemIncUs35ABA { get; set; }

                        public long DeemIncUs35ABB { get; set; }

                        public long DeemIncUs35AC { get; set; }

                        public long DeemIncUs40A3A { get; set; }

                        public long DeemIncUs33AC { get; set; }

                        public long DeemIncUs72A { get; set; }

                        public long DeemIncUs80HHD { get; set; }

                        public long DeemIncUs80IA { get; set; }

                        public long DeemIncUs43CA { get; set; }

                        public long OthItemDisallowUs28To44DB { get; set; }

                        public long AnyOthIncNotInclInExpDisallowPL { get; set; }

                        public long SalaryExpDisallowPL { get; set; }

                        public long BonusExpDisallowPL { get; set; }

                        public long CommissionExpDisallowPL { get; set; }

                        public long InterestExpDisallowPL { get; set; }

                        public long OthersExpDisallowPL { get; set; }

                        public long IncProfDecLossAccICDSAdj { get; set; }

                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }

                        /// <summary>
                        /// The underscores in the name are kept in the JSON key.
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
                        /// Deemed profit broken down by section. See DeemedProfitBusUsJson.
                        /// </summary>
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }

                        public long NetPLAftAdjBusOthThanSpec { get; set; }

                        public long NetPLBusOthThanSpec7A7B7C { get; set; }

                        /// <summary>
                        /// The rule-based amounts that follow are each written even when 0.
                        /// </summary>
                        public long ChrgblIncUndrRule7 { get; set; }

                        public long DeemedChrgblIncUndrRule7A { get; set; }

                        public long DeemedChrgblIncUndrRule7B1 { get; set; }

                        public long DeemedChrgblIncUndrRule7B1A { get; set; }

                        public long DeemedChrgblIncUndrRule8 { get; set; }

                        public long IncomeOtherThanRule { get; set; }

                        /// <summary>
                        /// The last field of this class. Like the others, it is a plain stored
                        /// value and is always written.
                        /// </summary>
                        public long BalIncDeemedFrmAgri { get; set; }
                        
                    }

                    /// <summary>
                    /// Income credited to profit and loss, split by head. It has seven fields. The
                    /// expense variant drops Dividend and OtherThanDividend, so the two types
                    /// cannot be swapped.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Dividend { get; set; }

                        public long OtherThanDividend { get; set; }

                        public long UnderSec115BBF { get; set; }

                        public long UnderSec115BBG { get; set; }
                    }

                    /// <summary>
                    /// Profit or loss amounts for each referred section. These are plain stored
                    /// values.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }

                        public long ProfitLossUs44ADA { get; set; }

                        public long ProfitLossUs44AE { get; set; }

                        public long ProfitLossUs44B { get; set; }

                        public long ProfitLossUs44BB { get; set; }

                        public long ProfitLossUs44BBA { get; set; }

                        public long ProfitLossUs44DA { get; set; }

                        public long FirstSchITActOthr115B { get; set; }
                    }

                    /// <summary>
                    /// Profit for each rule, kept separate from the TotalProfitFrmActCvrd figure
                    /// that sits beside it. Nothing here checks that they agree.
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7A { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Exempt income credited to profit and loss. OtherExmptIncDtls itemises
                    /// amounts that OthExempInc and TotExempInc only total, and nothing here adds
                    /// them up.
                    /// </summary>
                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }

                        public long AOPBOISharInc { get; set; }

                        /// <summary>
                        /// A null list is omitted. An empty list is written as [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                        /// <summary>
                        /// A name and amount pair for one itemised exempt income.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }

                            public long OperatingRevenueAmt { get; set; }
                        }

                        public long OthExempInc { get; set; }

                        /// <summary>
                        /// A stored total. It is not derived from FirmShareInc, AOPBOISharInc and
                        /// OthExempInc in this code.
                        /// </summary>
                        public long TotExempInc { get; set; }
                    }

                    /// <summary>
                    /// Expense counterpart of SchBpHeadsIncTypeJson, with five fields and no
                    /// dividend split.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long UnderSec115BBF { get; set; }

                        public long UnderSec115BBG { get; set; }
                    }

                    /// <summary>
                    /// TotDeprAllowITAct is stored, not computed. For example, setting 100 and 50
                    /// on the two parts still leaves the total at 0 until it is assigned.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }

                        public long DepreciationAllowUs32_1_i { get; set; }

                        public long TotDeprAllowITAct { get; set; }
                    }

                    /// <summary>
                    /// Deemed profit for each section, plus TotDeemedProfitBusUs. The total is a
                    /// separate stored value and is not summed from the eight section fields.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }

                        public long Section44ADA { get; set; }

                        public long Section44AE { get; set; }

                        public long Section44B { get; set; }

                        public long Section44BB { get; set; }

                        public long Section44BBA { get; set; }

                        public long Section44DA { get; set; }

                        public long FirstSchTActOther { get; set; }

                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// A property of the outer schedule class, declared between nested types. Its
                    /// position does not change its JSON level: it sits beside
                    /// BusinessIncOthThanSpec.
                    /// </summary>
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                    /// <summary>
                    /// The specified-business computation, kept as stored steps.
                    /// ProfitLossSpecifiedBusFinal is not derived from DedSec35AD or the other
                    /// fields here.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }

                        public long AddSec28to44DB { get; set; }

                        public long DedSec28to44DBOTDedSec35AD { get; set; }

                        public long ProfitLossSpecifiedBusiness { get; set; }

                        public long DedSec35AD { get; set; }

                        public long ProfitLossSpecifiedBusFinal { get; set; }

                        /// <summary>
                        /// A null list is omitted. An empty list is written as [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                        /// <summary>
                        /// Each row wraps a single string, so the JSON is a list of one-key objects
                        /// rather than a list of strings.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    /// <summary>
                    /// The speculative-business computation. Its four amounts are always written.
                    /// </summary>
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }

                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }

                        public long AdditionUs28to44DB { get; set; }

                        public long DeductUs28to44DB { get; set; }

                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// Stored income under this head. It is not computed here from the three
                    /// business blocks.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }

                    /// <summary>
                    /// The current-year set-off of business loss against the speculative and
                    /// specified income.
                    /// </summary>
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }

                    /// <summary>
                    /// SpeculativeInc and SpecifiedInc share the nested
                    /// BusLossCurrYearSetoffTypeJson, so both produce the same three keys.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }

                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }

                        /// <summary>
                        /// Income before set-off, the set-off amount, and income after set-off.
                        /// Nothing here enforces that the first minus the second equals the third.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }

                            public long BusLossSetoff { get; set; }

                            public long IncOfCurYrAfterSetOff { get; set; }
                        }

                        /// <summary>
                        /// Same shape as SpeculativeInc, applied to specified-business income.
                        /// </summary>
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }

                        /// <summary>
                        /// Stored totals. Neither is derived from the two set-off objects in this
                        /// code.
                        /// </summary>
                        public long TotLossSetOffOnBus { get; set; }

                        public long LossRemainSetOffOnBus { get; set; }
                    }
                }

                /// <summary>
                /// Depreciation on plant and machinery, grouped by rate. The 15, 30 and 40 rates
                /// share one detail shape, and the 45 rate uses a reduced one.
                /// </summary>
                public class ScheduleDPMJson
                {
                    /// <summary>
                    /// Plant Machinery
                    /// </summary>
                    public PlantMachineryJSon PlantMachinery { get; set; }

                    /// <summary>
                    /// Plant Machinery
                    /// </summary>
                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }

                        /// <summary>
                        /// Rate
                        /// </summary>
                        public RateDtlsJSon Rate30 { get; set; }

                        /// <summary>
                        /// Rate
                        /// </summary>
                        public RateDtlsJSon Rate40 { get; set; }

                        /// <summary>
                        /// Rate
                        /// </summary>
                        public Rate45DtlsJSon Rate45 { get; set; }

                        /// <summary>
                        /// Inside this class, the name DepreciationDetailDPMJson resolves to the
                        /// full class declared directly in PlantMachineryJSon, with additions,
                        /// half-rate and additional-depreciation fields.
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            /// <summary>
                            /// DepreciationDetail details
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }

                        /// <summary>
                        /// Declares its own nested DepreciationDetailDPMJson. C# looks up that name
                        /// inside this class first, so Rate45 uses the reduced shape below, not the
                        /// full one. Moving or renaming the nested class would silently switch
                        /// Rate45 to the full field set.
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            /// <summary>
                            /// DepreciationDetail details
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                            /// <summary>
                            /// The reduced depreciation shape. It has no additions, half-rate or
                            /// additional-depreciation fields, and every value is written even when
                            /// 0.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                /// <summary>
                                /// WDV as on the first day of Previous Year
                                /// </summary>
                                public long WDVFirstDay { get; set; }

                                /// <summary>
                                /// Total
                                /// </summary>
                                public long RealizationTotalPeriod { get; set; }

                                /// <summary>
                                /// Amount on which full rate of depreciation has to be applied
                                /// </summary>
                                public long FullRateDeprAmt { get; set; }

                                /// <summary>
                                /// Depreciation at Full Rate
                                /// </summary>
                                public long DepreciationAtFullRate { get; set; }

                                /// <summary>
                                /// Total
                                /// </summary>
                                public long TotalDepreciation { get; set; }

                                /// <summary>
                                /// Depreciation disallowed u/s 38(2)
                                /// </summary>
                                public long DepDisAllowUs38_2 { get; set; }

                                /// <summary>
                                /// Net Aggregate 
                                /// </summary>
                                public long NetAggregateDepreciation { get; set; }

                                /// <summary>
                                /// Proportionate Aggregate
                                /// </summary>
                                public long ProportionateAggDepreciation { get; set; }

                                /// <summary>
                                /// Expenditure on transfer of sold assets
                                /// </summary>
                                public long ExpdrOnTrforSaleAsset { get; set; }

                                /// <summary>
                                /// Capital gain u/s 50
                                /// </summary>
                                public long CapGainUs50 { get; set; }

                                /// <summary>
                                /// Written Down Value at the year end
                                /// </summary>
                                public long WDVLastDay { get; set; }
                            }
                        }

                        /// <summary>
                        /// The full depreciation shape used by the 15, 30 and 40 rates. All fields
                        /// are plain longs. Totals such as TotalDepreciation and WDVLastDay are
                        /// stored, not computed here, so the caller must keep them consistent.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            /// <summary>
                            /// WDV as on the first day of Previous Year
                            /// </summary>
                            public long WDVFirstDay { get; set; }

                            /// <summary>
                            /// Amount added during the year (Additions for Less than 180 Days Used in Business)
                            /// </summary>
                            public long AdditionsLessThan180Days { get; set; }

                            /// <summary>
                           /// Amount added during the year (Additions for More than 180 Days Used in Business)
                            /// </summary>
                            public long AdditionsGrThan180Days { get; set; }

                            /// <summary>
                            /// Total
                            /// </summary>
                            public long RealizationTotalPeriod { get; set; }

                            /// <summary>
                            /// Amount on which full rate of depreciation has to be applied
                            /// </summary>
                            public long FullRateDeprAmt { get; set; }

                            /// <summary>
                            /// Amount when assets held for half a year
                            /// </summary>                        
                            public long RealizationPeriodDuringYear { get; set; }

                            /// <summary>
                            /// Amount on which half rate of depreciation has to be applied
                            /// </summary>
                            public long HalfRateDeprAmt { get; set; }

                            /// <summary>
                            /// Depreciation at Full Rate
                            /// </summary>
                            public long DepreciationAtFullRate { get; set; }

                            /// <summary>
                            /// Depreciation at half Rate
                            /// </summary>
                            public long DepreciationAtHalfRate { get; set; }

                            /// <summary>
                            /// Additional Depreciation at Full Rate for GT 180 Days Put to use
                            /// </summary>
                            public long AddlnDeprOnGT180DayAdditions { get; set; }

                            /// <summary>
                            /// Additional Depreciation at Full Rate for Put to use for the year
                            /// </summary>
                            public long AddlnDeprDuringYearAdditions { get; set; }

                            /// <summary>
                            /// Additional Depreciation at Half Rate for LT 180 Days Put to use
                            /// </summary>
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }


                            /// <summary>
                            /// Total
                            /// </summary>
                            public long TotalDepreciation { get; set; }

                            /// <summary>
                            /// Depreciation disallowed u/s 38(2)
                            /// </summary>
                            public long DepDisAllowUs38_2 { get; set; }

                            /// <summary>
                            /// Net Aggregate 
                            /// </summary>
                            public long NetAggregateDepreciation { get; set; }

                            /// <summary>
                            /// Proportionate Aggregate
                            /// </summary>
                            public long ProportionateAggDepreciation { get; set; }

                            /// <summary>
                            /// Expenditure on transfer of sold assets
                            /// </summary>
                            public long ExpdrOnTrforSaleAsset { get; set; }

                            /// <summary>
                            /// Capital gain u/s 50
                            /// </summary>
                            public long CapGainUs50 { get; set; }

                            /// <summary>
                            /// Written Down Value at the year end
                            /// </summary>
                            public long WDVLastDay { get; set; }
                        }
                    }
                }

                public partial class ScheduleDOAJson
                {
                    /// <summary>
                    /// Land
                    /// </summary>
                    public LandJSon Land { get; set; }

                    /// <summary>
                    /// Building
                    /// </summary>
                    public BuildingJSon Building { get; set; }

                    /// <summary>
                    /// Furniture and fittings
                    /// </summary>
                    public FurniturefittingsJSon FurnitureFittings { get; set; }

                    /// <summary>
                    /// Intangible Assets
                    /// </summary>
                    public IntangibleassetsJSon IntangibleAssets { get; set; }

                    /// <summary>
                    /// Ships
                    /// </summary>
                    public ShipsJSon Ships { get; set; }

                    /// <summary>
                    /// Land
                    /// </summary>
                    public class LandJSon
                    {
                        /// <summary>
                        /// DepreciationDetail details
                        /// </summary>
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                        /// <summary>
                        /// Land carries only opening and closing written-down values, with no rate
                        /// or depreciation fields. Both values are always written.
                        /// </summary>
                        public class DepreciationDetailForLandJSon
                        {
                            /// <summary>
                            /// WDV as on the first day of Previous Year
                            /// </summary>
                            public long WDVFirstDay { get; set; }

                            /// <summary>
                            /// Written Down Value at the year end
                            /// </summary>
                            public long WDVLastDay { get; set; }
                        }
                    }

                    /// <summary>
                    /// Building
                    /// </summary>
                    public partial class BuildingJSon
                    {
                        /// <summary>
                        /// Each rate is wrapped in its own class, although all three hold one
                        /// DepreciationDetail of the same type.
                        /// </summary>
                        public Rate5JSon Rate5 { get; set; }

                        /// <summary>
                        /// Same wrapper shape as Rate5, kept as a distinct type.
                        /// </summary>
                        public Rate10JSon Rate10 { get; set; }

                        /// <summary>
                        /// Rate40JSon is partial, so it can receive members declared elsewhere
                        /// under the same nested name.
                        /// </summary>
                        public Rate40JSon Rate40 { get; set; }

                        /// <summary>
                        /// A single-property wrapper that gives the JSON a Rate5: {
                        /// DepreciationDetail: { ... } } shape.
                        /// </summary>
                        public class Rate5JSon
                        {
                            /// <summary>
                            /// DepreciationDetail details
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                        /// <summary>
                        /// Identical in shape to Rate5JSon. The separate type changes nothing in
                        /// the JSON produced.
                        /// </summary>
                        public class Rate10JSon
                        {
                            /// <summary>
                            /// DepreciationDetail details
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                        public partial class Rate40JSon
                        {
                            /// <summary>
                            /// DepreciationDetail details
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                }
            }
        }
    }
}
