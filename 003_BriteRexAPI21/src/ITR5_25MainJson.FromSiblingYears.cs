// Nested classes that ITR5_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                public class PARTA_OIJSon
                {
                    /// <summary>
                    /// PARTA_OIJSon is not partial, so every null-handling attribute and
                    /// ShouldSerialize method it has appears below. Any member without one is
                    /// written by Json.NET under default settings even when it is 0 or null.
                    /// MethodOfAcct and the other string flags are plain text with no checking, and
                    /// whatever is assigned, including an empty string, is written as given.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    /// <summary>
                    /// ProfDeviatDueAcctMeth and DecProOrIncLossUs145_2 are longs, so they hold
                    /// whole amounts only. An unset one serializes as 0 rather than being left out.
                    /// </summary>
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }
                    /// <summary>
                    /// Only MethodOfValClgStk is dropped when null. The nested objects declared
                    /// after it have no attribute, so an unset one is written as a JSON null. A
                    /// freshly built PARTA_OIJSon therefore has no MethodOfValClgStk key but does
                    /// have "NoCredToPLAmt": null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                    public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                    public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                    public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                    public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                    public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                    /// <summary>
                    /// AmtDisallUs43BPyNowAll and AmtDisall43B wrap inner classes with the same ten
                    /// fields. Those are still separate types (AmtUs43BNowAllJson and
                    /// AmtUs43BJson), so one cannot be assigned to the other and data must be
                    /// copied field by field. Both write their inner object under the key AmtUs43B.
                    /// </summary>
                    public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                    public AmtDisall43BJson AmtDisall43B { get; set; }
                    /// <summary>
                    /// ExciseCustomsVATJson is not nested here. Name lookup finds the class
                    /// declared directly in ITR5Json, whose Cess member is added by the partial
                    /// declaration at the end of this file.
                    /// </summary>
                    public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                    /// <summary>
                    /// DeemedProfUs33ABs has no ShouldSerialize method of its own. The method below
                    /// matches DeemedProfUs33AB, without the trailing s, so Json.NET pairs it only
                    /// with the next property and this one is written even when 0.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }

                    /// <summary>
                    /// Json.NET calls a public bool method named ShouldSerialize followed by the
                    /// exact property name before it writes that property, and skips the property
                    /// when the method returns false. A value of 0 leaves DeemedProfUs33AB out
                    /// entirely; any other value, including a negative one such as -500, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0L)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// DeemedProfUs33AC has no ShouldSerialize check, so unlike its two neighbours
                    /// it appears in the output as 0 when unset.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }

                    /// <summary>
                    /// The same rule applies to DeemedProfUs33ABA: 0 omits the key and any nonzero
                    /// value writes it. If the property is renamed without renaming this method,
                    /// the pairing breaks silently and the key is then written as 0.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA != 0L)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// ProfTaxAmtUs41 through AmountOfExpDisAllwUs14A are written as 0 when unset.
                    /// ScheduleTPSAFlg is a plain string, so null produces "ScheduleTPSAFlg": null
                    /// rather than an omitted key.
                    /// </summary>
                    public long ProfTaxAmtUs41 { get; set; }
                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// All five members are written whenever this object is present. EffectOnPL and
                    /// DecProOrIncLossUs145_A are independent longs; nothing sets them from
                    /// ChngStockValMetFlg or from the two valuation strings.
                    /// </summary>
                    public class MethodOfValClgStkJson
                    {
                        public string ValRawMaterial { get; set; }
                        public string ValFinishedGoods { get; set; }
                        public string ChngStockValMetFlg { get; set; }
                        public long EffectOnPL { get; set; }
                        public long DecProOrIncLossUs145_A { get; set; }
                    }
                    /// <summary>
                    /// The total here is stored, not summed. With Section28Items 1000 and
                    /// CapReceipt 500, TotNoCredToPLAmt stays 0 until the code filling the object
                    /// assigns it, so keeping it consistent with its parts rests entirely on that
                    /// code.
                    /// </summary>
                    public class NoCredToPLAmtJson
                    {
                        public long Section28Items { get; set; }
                        public long ProformaCreditsDue { get; set; }
                        public long PrevYrEscalClaim { get; set; }
                        public long OthItemInc { get; set; }
                        public long CapReceipt { get; set; }
                        public long TotNoCredToPLAmt { get; set; }
                    }
                    /// <summary>
                    /// TotAmtDisallUs36 is also just a stored long. No member of this class reads
                    /// another, so a changed component leaves the total as it was.
                    /// </summary>
                    public class AmtDisallUs36Json
                    {
                        public long StkInsurPrem { get; set; }
                        public long EmpHealthInsurPrem { get; set; }
                        public long EmpBonusCommSum { get; set; }
                        public long IntOnBorrCap { get; set; }
                        public long ZeroCoupBondDisc { get; set; }
                        public long RecogPFContribAmt { get; set; }
                        public long AppSuperAnnFundAmt { get; set; }
                        public long PensionSchemeSec80CCD { get; set; }
                        public long AppGratFundAmt { get; set; }
                        public long OthFundAmt { get; set; }
                        public long EmpContributionCredits { get; set; }
                        public long BadDebtDoubtAmt { get; set; }
                        public long BadDebtDoubtProvn { get; set; }
                        public long SpecResrvTranfr { get; set; }
                        public long FamPlanPromoExp { get; set; }
                        public long SecuritiesPaidAmt { get; set; }
                        public long MrktLossOthExpLossICDS { get; set; }
                        public long ExpGovtApprovedSugarPrice { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs36 { get; set; }
                        /// <summary>
                        /// NoOfEmployeesEmployed has no null-handling attribute, so an
                        /// AmtDisallUs36Json built without it writes "NoOfEmployeesEmployed": null.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }
                        /// <summary>
                        /// Total is independent of the two counts. With DeployedInIndia 40 and
                        /// DeployedOutSideIndia 10, Total remains 0 until it is set.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
                    }
                    /// <summary>
                    /// All ten longs are written, 0 included. TotAmtDisallUs37 holds only what was
                    /// assigned to it.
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
                        public long TotAmtDisallUs37 { get; set; }
                    }
                    public class AmtDisallUs40Json
                    {
                        /// <summary>
                        /// The NonComp fields differ only in letters in the middle of their names.
                        /// Each is a separate key, so a value stored in the wrong one is written
                        /// under that key without any error.
                        /// </summary>
                        public long NonCompChapXVIIBAmt { get; set; }
                        public long NonComp40aiiChapXVIIBAmt { get; set; }
                        public long NonComp40aibChapXVIIBAmt { get; set; }
                        public long NonComp40aiiiChapXVIIBAmt { get; set; }
                        public long TaxAmtOnProfits { get; set; }
                        public long WTAmt { get; set; }
                        public long RolyatyOrServiceFee { get; set; }
                        public long IntSalBonPartner { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40 { get; set; }
                        /// <summary>
                        /// AnyAmtOfSec40AllowPrevYr is declared after TotAmtDisallUs40 but is an
                        /// ordinary long like the rest. Nothing adds it into, or subtracts it from,
                        /// the total.
                        /// </summary>
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }
                    public class AmtDisallUs40AJson
                    {
                        /// <summary>
                        /// All six longs are written even when 0, and TotAmtDisallUs40A is not
                        /// computed from the other five.
                        /// </summary>
                        public long AmtPaidUs40A2b { get; set; }
                        public long AmtGT20kCash { get; set; }
                        public long ProvPmtGrat { get; set; }
                        public long ContToSetupTrust { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40A { get; set; }
                    }
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        /// <summary>
                        /// This wrapper has a single member with no null-handling attribute, so an
                        /// unset AmtUs43B is written as null inside AmtDisallUs43BPyNowAll.
                        /// </summary>
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }
                        public class AmtUs43BNowAllJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            public long MSEPayable { get; set; }
                            /// <summary>
                            /// The JSON key follows the property's spelling, so TotAmtUs43b is
                            /// written with a lowercase final b, unlike the capital B in the class
                            /// and property names around it.
                            /// </summary>
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    public class AmtDisall43BJson
                    {
                        /// <summary>
                        /// This is the second wrapper with the same shape. Its AmtUs43BJson is a
                        /// separate type from AmtUs43BNowAllJson above, so a change to one class's
                        /// fields does not carry over to the other.
                        /// </summary>
                        public AmtUs43BJson AmtUs43B { get; set; }
                        public class AmtUs43BJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            public long MSEPayable { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        /// <summary>
                        /// ExciseCustomsVAT has no null-handling attribute. An
                        /// AmtExciseCustomsVATOutstandingJson with nothing assigned serializes as
                        /// an object whose only key holds null.
                        /// </summary>
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }

                }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                public class PARTA_QDJson
                {
                    /// <summary>
                    /// Each concern object can be absent independently. An instance that fills only
                    /// TradingConcern writes no ManfactrConcern key at all, and one with both left
                    /// null serializes as an empty object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    /// <summary>
                    /// Only the property name, not the class name, becomes the JSON key by default.
                    /// So the key is TradingConcern even though the type is spelled
                    /// TradingconcernJSon.
                    /// </summary>
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// QuantitDet has no null-handling attribute. A null list writes
                        /// "QuantitDet": null, an empty list writes [], and the items are written
                        /// in list order.
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public class ManfactrconcernJSon
                    {
                        /// <summary>
                        /// RawMaterial and FinishrByProd carry no attribute, so either one left
                        /// unset is written as null inside ManfactrConcern.
                        /// </summary>
                        public RawmaterialJSon RawMaterial { get; set; }
                        public FinishrbyprodJSon FinishrByProd { get; set; }

                        /// <summary>
                        /// RawmaterialJSon and FinishrbyprodJSon each hold a list of the same
                        /// QuantitDetJson type as TradingconcernJSon. A change to QuantitDetJson
                        /// therefore changes the rows of all three lists.
                        /// </summary>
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
                    /// ItemName and UnitOfMeasure are written even when null. The quantities are
                    /// longs, so a fractional quantity such as 2.5 cannot be stored.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }

                        /// <summary>
                        /// PrevYrConsum is omitted when 0. A row that never sets it has no such
                        /// key, while OpeningStock and PurchaseQty, which have no check, are
                        /// written as 0.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            if (PrevYrConsum != 0L)
                                return true;
                            else
                                return false;
                        }
                        public long PrevyrManfact { get; set; }

                        /// <summary>
                        /// Json.NET finds this method by reflection with a case-sensitive name
                        /// match, so its lowercase y must stay identical to the property's spelling
                        /// for the pairing to hold.
                        /// </summary>
                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (PrevyrManfact != 0L)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// SaleQty and ClgStock are written even when 0 and are not derived from
                        /// each other. OpeningStock 100, PurchaseQty 50 and SaleQty 120 leave
                        /// ClgStock at 0 until it is set.
                        /// </summary>
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long yldFinisProd { get; set; }

                        /// <summary>
                        /// yldFinisProd starts with a lowercase letter, so its JSON key does too.
                        /// The method must keep the exact spelling ShouldSerializeyldFinisProd for
                        /// Json.NET to pair it with the property.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (yldFinisProd != 0L)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PercentYld is a long, so only whole percentages fit and a value such as
                        /// 87.5 cannot be held. A value of 0 omits the key.
                        /// </summary>
                        public long PercentYld { get; set; }

                        public bool ShouldSerializePercentYld()
                        {
                            if (PercentYld != 0L)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// AnyShortExces has no ShouldSerialize check. It is written even when 0,
                        /// and a negative value is written as given.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                public partial class ScheduleHPJson
                {
                    /// <summary>
                    /// A null PropertyDetails is left out, while an empty list is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    /// <summary>
                    /// These two longs have no attribute or ShouldSerialize check in this
                    /// declaration, so by default they are written as 0. Nothing sums them from the
                    /// property rows.
                    /// </summary>
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }

                    public partial class PropertyDetailsJson
                    {
                        /// <summary>
                        /// HPSNo is written as given. Nothing checks for duplicates or 0, and
                        /// nothing ties the number to the row's position in PropertyDetails.
                        /// </summary>
                        public long HPSNo { get; set; }
                        /// <summary>
                        /// AddressDetailWithZipCode is omitted when null, so a property row can be
                        /// written with no address key at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// NullValueHandling.Ignore drops only null. An empty PropertyOwnerOther is
                        /// still written as "", unlike the members below whose ShouldSerialize
                        /// methods use IsNullOrEmpty and drop both.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// AssessePercentShareProp is a double with no ShouldSerialize check, so it
                        /// is written even when 0. The float PercentShareProperty on each co-owner
                        /// row is left out at 0.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        /// <summary>
                        /// A null CoOwners is omitted and an empty list is written as []. Nothing
                        /// checks PropCoOwnedFlg against whether the list has entries.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }                        
                        /// <summary>
                        /// ifLetOut begins with a lowercase letter and its key is written that way.
                        /// TenantDetails and Rentdetails are each dropped when null, independently
                        /// of ifLetOut and of each other.
                        /// </summary>
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        /// <summary>
                        /// PinCode and ZipCode are suppressed independently, so both, either or
                        /// neither can appear. PinCode 0 with ZipCode set writes only ZipCode, and
                        /// setting both writes both.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }

                            /// <summary>
                            /// PinCode is a long compared with the int 0, which is widened for the
                            /// test. Any nonzero value, including a negative one, is written, and a
                            /// long cannot keep leading zeros.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if ( PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public string ZipCode { get; set; }

                            /// <summary>
                            /// IsNullOrEmpty treats null and "" alike and drops both. A value of
                            /// only spaces is not empty, so it is written.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public class CoOwnersJson
                        {
                            /// <summary>
                            /// CoOwnersSNo and NameCoOwner are written on every row, with null for
                            /// an unset name.
                            /// </summary>
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }

                            /// <summary>
                            /// PAN_CoOwner and Aadhaar_CoOwner are each dropped when null or empty,
                            /// independently of each other. A row can therefore carry both, one or
                            /// neither.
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
                            /// <summary>
                            /// PercentShareProperty is a float and keeps only about seven
                            /// significant digits, so a value such as 33.3333333 is stored
                            /// approximately.
                            /// </summary>
                            public float PercentShareProperty { get; set; }

                            public bool ShouldSerializePercentShareProperty()
                            {
                                // The float is widened to double for this comparison. Both 0f and
                                // -0f equal 0.0 and are omitted, while any other value, such as
                                // 50.5, is written.
                                if (PercentShareProperty == 0.0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public class TenantDetailsJson
                        {
                            /// <summary>
                            /// TenantSNo and NameofTenant have no check and are written on every
                            /// row.
                            /// </summary>
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }

                            /// <summary>
                            /// PANofTenant, AadhaarofTenant and PANTANofTenant are suppressed
                            /// independently. Setting one has no effect on whether the others
                            /// appear.
                            /// </summary>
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
                            public string PANTANofTenant { get; set; }

                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (string.IsNullOrEmpty(PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public partial class RentdetailsJson
                        {
                            /// <summary>
                            /// None of these amounts is computed from another. Setting
                            /// RentNotRealized 2000 and LocalTaxes 3000 leaves
                            /// TotalUnrealizedAndTax and BalanceALV at 0 until they are assigned.
                            /// </summary>
                            public long AnnualLetableValue { get; set; }
                            public long RentNotRealized { get; set; }
                            public long LocalTaxes { get; set; }
                            public long TotalUnrealizedAndTax { get; set; }
                            public long BalanceALV { get; set; }
                            public long AnnualOfPropOwned { get; set; }
                            /// <summary>
                            /// ThirtyPercentOfBalance holds only whole numbers and the class does
                            /// no arithmetic or rounding. A value derived from a BalanceALV of
                            /// 12345 must be rounded before it can be stored.
                            /// </summary>
                            public long ThirtyPercentOfBalance { get; set; }
                            public long IntOnBorwCap { get; set; }
                            /// <summary>
                            /// Section24B is omitted when null. Its type is Section24BJSon,
                            /// declared directly in ITR5Json and found by name lookup through the
                            /// enclosing classes.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public Section24BJSon Section24B { get; set; }
                            /// <summary>
                            /// TotalDeduct and ArrearsUnrealizedRentRcvd are plain stored longs.
                            /// The declaration of this class at the end of the file adds IncomeOfHP
                            /// alongside them.
                            /// </summary>
                            public long TotalDeduct { get; set; }
                            public long ArrearsUnrealizedRentRcvd { get; set; }
                        }
                    }
                }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the nearest year that declares it.
                /// <summary>
                /// Nothing sets a JsonProperty name in these types, so each C# property name is
                /// written as the JSON key exactly as spelled, including its case. Renaming a
                /// property therefore changes the output.
                /// </summary>
                public class Section24BJSon
                {
                    /// <summary>
                    /// A null Section24BDtls is left out, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section24BDtlsJson> Section24BDtls { get; set; }


                    /// <summary>
                    /// TotalInterestUs24B is not summed from the rows. Two rows with InterestUs24B
                    /// 10000 and 5000 leave it at 0 until it is set.
                    /// </summary>
                    public long TotalInterestUs24B { get; set; }
                    public class Section24BDtlsJson
                    {
                        /// <summary>
                        /// LoanTknFrom, BankOrInstnName and LoanAccNoOfBankOrInstnRefNo have no
                        /// check, so an unset one is written as null.
                        /// </summary>
                        public string LoanTknFrom { get; set; }
                        public string BankOrInstnName { get; set; }
                        public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                        /// <summary>
                        /// DateofLoan is a string, so no date parsing or formatting happens and the
                        /// assigned text is written as it is. Its ShouldSerialize method drops null
                        /// or "".
                        /// </summary>
                        public string DateofLoan { get; set; }
                        public bool ShouldSerializeDateofLoan()
                        {
                            if (String.IsNullOrEmpty(DateofLoan))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// TotalLoanAmt and LoanOutstndngAmt are independent longs. Nothing checks
                        /// one against the other, and both are written even when 0.
                        /// </summary>
                        public long TotalLoanAmt { get; set; }
                        public long LoanOutstndngAmt { get; set; }
                        public long InterestUs24B { get; set; }

                    }
                }
                partial class PARTA_PLJson
                {
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                    public class CreditsToPLJson
                    {
                        /// <summary>
                        /// CreditsToPLJson is nested inside PARTA_PLJson through its partial
                        /// declaration. TotCreditsToPL is stored rather than computed, and an unset
                        /// OthIncome is written as null.
                        /// </summary>
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        public long TotCreditsToPL { get; set; }

                        public class OthIncomeJson
                        {
                            /// <summary>
                            /// TotOthIncome is not summed from these fields. With RentInc 1000 and
                            /// Dividends 200, it stays 0 until assigned.
                            /// </summary>
                            public long RentInc { get; set; }
                            public long Comissions { get; set; }
                            public long Dividends { get; set; }
                            public long InterestInc { get; set; }
                            public long ProfitOnSaleFixedAsset { get; set; }
                            public long ProfitOnInvChrSTT { get; set; }
                            public long ProfitOnOthInv { get; set; }
                            public long ProfitOnCurrFluct { get; set; }
                            public long ProfitOnCnvInvntryToCapAsst { get; set; }
                            public long ProfitOnAgriIncome { get; set; }
                            /// <summary>
                            /// OtherIncDtls is omitted when null. MiscOthIncome is a separate long,
                            /// not the sum of the row amounts.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            public long TotOthIncome { get; set; }
                            /// <summary>
                            /// LiabilityWrittenBack is independent of TotOthIncome, and nothing
                            /// here adds it in.
                            /// </summary>
                            public long LiabilityWrittenBack { get; set; }

                            public class OtherIncDtlsJson
                            {
                                /// <summary>
                                /// NatureOfIncome is free text. Duplicate rows are allowed and are
                                /// written in list order.
                                /// </summary>
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }
                    partial class DebitsToPLJson
                    {
                        partial class DebitPlAcntJson
                        {
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                            public class CommissionExpdrDtlsJson
                            {
                                /// <summary>
                                /// CommissionExpdrDtlsJson, ProfessionalConstDtlsJson and
                                /// RoyalityDtlsJson have the same three members but are distinct
                                /// types. An instance of one cannot be passed where another is
                                /// expected.
                                /// </summary>
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                            public class EmployeeCompJson
                            {
                                /// <summary>
                                /// TotEmployeeComp is stored, not derived. With SalsWages 80000 and
                                /// Bonus 5000, it remains 0 until set.
                                /// </summary>
                                public long SalsWages { get; set; }
                                public long Bonus { get; set; }
                                public long MedExpReimb { get; set; }
                                public long LeaveEncash { get; set; }
                                public long LeaveTravelBenft { get; set; }
                                public long ContToSuperAnnFund { get; set; }
                                public long ContToPF { get; set; }
                                public long ContToGratFund { get; set; }
                                public long ContToOthFund { get; set; }
                                public long OthEmpBenftExpdr { get; set; }
                                public long TotEmployeeComp { get; set; }
                                /// <summary>
                                /// AnyCompPaidToNonRes and AmtPaidToNonRes are independent. Nothing
                                /// checks the amount against the flag, and both are written
                                /// whatever their values.
                                /// </summary>
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }
                            }
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                            public class InsurancesJson
                            {
                                /// <summary>
                                /// TotInsurances holds only what is assigned to it; the four
                                /// insurance amounts are not added into it.
                                /// </summary>
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                public long TotInsurances { get; set; }
                            }
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                            /// <summary>
                            /// Total is stored, not derived. For example, with NonResOtherCompany
                            /// 1500 and Others 2500, Total stays 0 unless the caller sets it to
                            /// 4000.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.4.cs), the nearest year that declares it.
                            public class RoyalityDtlsJson
                            {
                                /// <summary>
                                /// Total here is a stored long like the other two detail classes,
                                /// so changing NonResOtherCompany or Others leaves it as it was.
                                /// </summary>
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class ScheduleHPJson
                {
                    partial class PropertyDetailsJson
                    {
                        partial class RentdetailsJson
                        {
                            // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                            /// <summary>
                            /// This part of the partial class adds IncomeOfHP to the rent details.
                            /// The nesting of partial classes here must match the other
                            /// declarations of ITR5U_25MainJson exactly, or the compiler creates a
                            /// separate type instead of merging them.
                            /// </summary>
                            public long IncomeOfHP {
                                // IncomeOfHP is an auto-property on RentdetailsJson with no
                                // attribute or ShouldSerialize check here. It defaults to 0 and is
                                // serialized with the other rent amounts.
                                get;
                                set;
                            }
                        }
                    }
                }
                partial class CorpScheduleBPJson
                {
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public long IncChrgUnHdProftGain { get; set; }
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                    public class BusSetoffCurrYrJson
                    {
                        /// <summary>
                        /// No member of BusSetoffCurrYrJson is computed. TotLossSetOffOnBus and
                        /// LossRemainSetOffOnBus keep whatever values the code filling the object
                        /// gives them.
                        /// </summary>
                        public long LossSetOffOnBusLoss { get; set; }
                        /// <summary>
                        /// SpeculativeInc and SpecifiedInc share one type but are separate keys.
                        /// Each has no null-handling attribute, so an unset one is written as null.
                        /// </summary>
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            /// <summary>
                            /// IncOfCurYrAfterSetOff is not derived from the other two.
                            /// IncOfCurYrUnderThatHead 5000 with BusLossSetoff 2000 leaves it at 0
                            /// until assigned.
                            /// </summary>
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class CorpScheduleBPJson
                {
                    partial class BusinessIncOthThanSpecJson
                    {
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long ProfBfrTaxPL { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long NetPLFromSpecBus { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long NetProfLossSpecifiedBus { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        /// <summary>
                        /// IncRecCredPLOthHeadDtls has no null-handling attribute, so an unset
                        /// value is written as null. ExpDebToPLOthHeadDtls below is left out when
                        /// it is null.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long TotalProfitFrmActCvrd { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public IncCredPLJSon IncCredPL { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long BalancePLOthThanSpecBus { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        /// <summary>
                        /// Left out when it is null. The expense type lacks the Dividend and
                        /// OtherThanDividend fields that the income type has, so the two types
                        /// cannot replace each other.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long ExpDebToPLExemptInc { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long TotExpDebPL { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        // Taken from ITR5U_25MainJson (ITR5U_25MainJson.5.cs), the same year's other return, which declares it.
                        public long DepreciationDebPLCosAct { get; set; }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class ExciseCustomsVATJson
                {
                    // Taken from ITR6_25MainJson (ITR6_25MainJson.11.cs), the same year's sibling return, where it stands in ITRJSon.ExciseCustomsVATWithCess.
                    public long Cess
                    {
                        // Cess is added to ExciseCustomsVATJson through a partial declaration and
                        // defaults to 0. It holds whole numbers only, and nothing here suppresses
                        // it at 0, so it is written inside the ExciseCustomsVAT object that
                        // AmtExciseCustomsVATOutstandingJson wraps.
                        get;
                        set;
                    }
                }
            }
        }
    }
}
