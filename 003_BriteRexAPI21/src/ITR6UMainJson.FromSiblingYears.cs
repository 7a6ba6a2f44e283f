// Nested classes that ITR6UMainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class AmtDisall43BJSon
            {
                /// <summary>
                /// Json.NET leaves the AmtUs43B key out of the output when this property is null.
                /// An AmtDisall43BJSon whose AmtUs43B is null therefore serializes as an empty
                /// object {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class AmtExciseCustomsVATOutstandingJSon
            {
                /// <summary>
                /// When ExciseCustomsVAT is null its key is dropped, so an unfilled instance
                /// serializes as {}. Once the property is set, the nested object is written under
                /// the key ExciseCustomsVAT.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.5.cs), the nearest year that declares it.
            public class AmtUs43BJSon
            {
                /// <summary>
                /// Int64 is the same type as long. Each amount in AmtUs43BJSon is a non-nullable
                /// value with no omit rule of its own, so an unset field is written as 0. A key
                /// absent from incoming JSON leaves the field at 0 after deserialization.
                /// </summary>
                public Int64 TaxDutyCesAmt { get; set; }

                public Int64 ContToEmpPFSFGF { get; set; }

                public Int64 EmpBonusComm { get; set; }

                public Int64 IntPayaleToFI { get; set; }

                public Int64 SumPayaleLoanBrToFinComp { get; set; }

                public Int64 IntPayaleToFISchBank { get; set; }

                public Int64 LeaveEncashPayable { get; set; }

                public Int64 RailwayAsstsPyble { get; set; }

                /// <summary>
                /// TotAmtUs43b is stored exactly as given. No code in these classes adds up the
                /// other amounts or checks this total against them, so the caller must keep it
                /// consistent.
                /// </summary>
                public Int64 TotAmtUs43b { get; set; }

            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            ///Schedule 5oss corpnp
            /// </summary>
            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// BusinessIncOthThanSpec, SpecBusinessInc and IncSpecifiedBusiness carry no
                /// per-property null rule. If one of them is null, whether it is written as null or
                /// left out depends on the serializer's settings, not on this class.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }

                /// <summary>
                /// IncChrgUnHdProftGain is a plain long with no omit rule, so it is written even
                /// when it is 0.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }

                /// <summary>
                /// Unlike the three section properties above, BusSetoffCurrYr is left out of the
                /// JSON whenever it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                #region "BusinessIncOthThanSpec"
                /// <summary>
                /// BusinessIncOthThanSpecJSon is nested inside CorpScheduleBPJSon. Code outside
                /// that class must name it through CorpScheduleBPJSon, and it is a different type
                /// from any same-named class declared elsewhere.
                /// </summary>
                public class BusinessIncOthThanSpecJSon
                {
                    public long ProfBfrTaxPL { get; set; }

                    public long NetPLFromSpecBus { get; set; }

                    public long NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// IncRecCredPLOthHeadDtls is optional in the output: a null value drops the
                    /// key. When set, the value is written as an IncRecCredPLOthHeadDtlsJSon
                    /// object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncRecCredPLOthHeadDtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    public long PLUs44sChapXIIGOthrUs115B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }

                    public long PLUs44sChapXIIGUs115B { get; set; }

                    /// <summary>
                    /// The breakdown object and TotalProfitFrmActCvrd are stored separately.
                    /// Nothing here sums the ProfitFrmActCvrdJSon fields into the total, so both
                    /// must be filled in by the caller.
                    /// </summary>
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }

                    /// <summary>
                    /// IncCredPL has no null rule, unlike IncRecCredPLOthHeadDtls.
                    /// BalancePLOthThanSpecBus is a separate stored figure that is not derived from
                    /// IncCredPL.
                    /// </summary>
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// ExpDebToPLOthHeadDtls uses ExpDebToPLOthHeadDtlsJSon, whose fields match
                    /// IncRecCredPLOthHeadDtlsJSon. The two are still separate types and cannot be
                    /// assigned to each other.
                    /// </summary>
                    public ExpDebToPLOthHeadDtlsJSon ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }

                    public long DepreciationDebPLCosAct { get; set; }

                    /// <summary>
                    /// DepreciationAllowITAct32 holds the two depreciation parts plus their stored
                    /// total. AdjustPLAfterDeprOthSpecInc below is not computed from them.
                    /// </summary>
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }

                    /// <summary>
                    /// Without a JsonProperty name, Json.NET uses the C# property name as the JSON
                    /// key by default. The exact spelling and case of every field here, such as
                    /// AmtDebPLDisallowUs36, is therefore the wire format, and renaming a field
                    /// changes the output.
                    /// </summary>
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
                    public long OthItemDisallowUs28To44DA { get; set; }

                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long SalaryExpDisallowPL { get; set; }
                    public long BonusExpDisallowPL { get; set; }
                    public long CommissionExpDisallowPL { get; set; }
                    public long InterestExpDisallowPL { get; set; }
                    public long OthersExpDisallowPL { get; set; }

                    public long IncProfDecLossAccICDSAdj { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }

                    /// <summary>
                    /// The underscores in DeductUs32_1_iii are part of the JSON key, because the
                    /// key is taken from the property name as written.
                    /// </summary>
                    public long DeductUs32_1_iii { get; set; }
                    public long DeductUs32AD { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }

                    /// <summary>
                    /// TotDeductionAmts, PLAftAdjDedBusOthThanSpec and the later net figures are
                    /// stored values. They are not recomputed from the individual deductions listed
                    /// above.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }

                    /// <summary>
                    /// DeemedProfitBusUs has no null rule, so the serializer's settings decide
                    /// whether a null value is written or skipped.
                    /// </summary>
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }

                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    /// <summary>
                    /// BalIncDeemedFrmAgri is, like every long in this class, written as 0 when
                    /// unset, because none of them has a conditional-serialization method.
                    /// </summary>
                    public long BalIncDeemedFrmAgri { get; set; }

                }
                #endregion
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            ///Schedule partaol
            /// </summary>
            public class PARTA_OL
            {
                /// <summary>
                /// PARTA_OL groups opening balances and receipts against payments and closing
                /// balances. The two totals, TotalOpenReceipts and TotalClPaymnts, are stored
                /// fields that nothing here computes.
                /// </summary>
                public OpeningBalJSon OpeningBal { get; set; }

                public ReceiptsJSon Receipts { get; set; }

                public long TotalOpenReceipts { get; set; }

                public PaymentsJSon Payments { get; set; }
                /// <summary>
                /// The property is named ClosingStock, so the JSON key is ClosingStock, but its
                /// type is Closingstock2JSon. That type holds the cash in hand, cash in bank and
                /// total closing balance.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Schedule partaqd
            /// </summary>
            public class PARTA_QDJSon
            {
                /// <summary>
                /// TradingConcern and ManfactrConcern are each dropped when null. A PARTA_QDJSon
                /// can therefore carry either one, both, or neither, in which case it serializes as
                /// {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                /// <summary>
                /// TradingConcern
                /// </summary>
                public class TradingConcernJSon
                {
                    /// <summary>
                    /// A null QuantitDet list is omitted from the output. An empty list is not
                    /// null, so it is still written, as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<QuantitDetJSon> QuantitDet { get; set; }

                    public class QuantitDetJSon
                    {
                        public string ItemName { get; set; }

                        public string UnitOfMeasure { get; set; }

                        /// <summary>
                        /// Quantities are long, so only whole numbers can be held. A JSON key
                        /// absent on read leaves the quantity at 0.
                        /// </summary>
                        public long OpeningStock { get; set; }

                        public long PurchaseQty { get; set; }

                        public long SaleQty { get; set; }

                        public long ClgStock { get; set; }

                        /// <summary>
                        /// AnyShortExces is stored as supplied and is not checked against the
                        /// opening, purchase, sale and closing quantities.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// ManfactrConcern
                /// </summary>
                public class ManfactrConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }
                    /// <summary>
                    /// The trading, raw-material and finished-product lists all use the JSON key
                    /// QuantitDet. Each maps to its own element class with different fields, and
                    /// the parent property decides which class a list holds.
                    /// </summary>
                    public class RawMaterialJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetRawJson> QuantitDet { get; set; }

                        public class QuantitDetRawJson
                        {
                            public string ItemName { get; set; }

                            public string UnitOfMeasure { get; set; }

                            public long OpeningStock { get; set; }

                            public long PurchaseQty { get; set; }

                            /// <summary>
                            /// PrevYrConsum appears only on raw-material rows. Finished-product
                            /// rows use PrevyrManfact instead, and the two differ in case as well
                            /// as meaning.
                            /// </summary>
                            public long PrevYrConsum { get; set; }

                            public long SaleQty { get; set; }

                            public long ClgStock { get; set; }

                            /// <summary>
                            /// The lowercase y in yldFinisProd is kept as-is in the JSON key.
                            /// </summary>
                            public long yldFinisProd { get; set; }

                            /// <summary>
                            /// PercentYld is the only double among the quantity fields, so it can
                            /// hold a fractional percentage. Json.NET writes doubles with a decimal
                            /// point, so an unset value appears as 0.0.
                            /// </summary>
                            public double PercentYld { get; set; }

                            public long AnyShortExces { get; set; }
                        }
                    }


                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetFinJson> QuantitDet { get; set; }

                        /// <summary>
                        /// QuantitDetFinJson matches the trading row's fields with PrevyrManfact
                        /// added. It has no yield fields, unlike QuantitDetRawJson.
                        /// </summary>
                        public class QuantitDetFinJson
                        {
                            public string ItemName { get; set; }

                            public string UnitOfMeasure { get; set; }

                            public long OpeningStock { get; set; }

                            public long PurchaseQty { get; set; }

                            /// <summary>
                            /// Note the lowercase y in PrevyrManfact, compared with PrevYrConsum on
                            /// the raw-material row. Each spelling is a distinct JSON key.
                            /// </summary>
                            public long PrevyrManfact { get; set; }

                            public long SaleQty { get; set; }

                            public long ClgStock { get; set; }

                            public long AnyShortExces { get; set; }
                        }
                    }

                }
            }
            // Taken from ITR6U_22MainJson (ITR6U_22MainJson.6.cs), the nearest year that declares it.
            public class PartA_139_8AJson
                {
                    
                
            
                
                     /// <summary>
                     /// PAN and Name have no omit rule. A null value here is handled by the
                     /// serializer's null setting rather than being dropped by this class.
                     /// </summary>
                     public string PAN  { get; set; }
            
                
                     public string Name  { get; set; }
            
                
                     /// <summary>
                     /// PreviouslyFiledForThisAY has no ShouldSerialize method and is written
                     /// whether or not it is filled. The _139_8A variant below is written only when
                     /// it has text.
                     /// </summary>
                     public string PreviouslyFiledForThisAY  { get; set; }
            
                
                     public string PreviouslyFiledForThisAY_139_8A  { get; set; }
            
                
                        /// <summary>
                        /// Json.NET calls a public bool method named ShouldSerialize plus a
                        /// property name before writing that property, and skips the property when
                        /// the method returns false. For example, null or "" gives false, so the
                        /// key is left out, while " " is not empty and is written as " ".
                        /// </summary>
                        public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                        {
                          if(string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false;else
                          return true;
                        }
                    
                /// <summary>
                /// Applicable_139_8A is dropped when null. When present, its ITRForm is further
                /// omitted if empty, while AcknowledgementNo and OrigRetFiledDate are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                
            
                
                     public string LaidOutIn_139_8A  { get; set; }
            
                
                     /// <summary>
                     /// ITRFormUpdatingInc is a plain string with no omit rule. Its sibling
                     /// UpdatingInc object is skipped when null.
                     /// </summary>
                     public string ITRFormUpdatingInc  { get; set; }
            
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
            
            
                
                     /// <summary>
                     /// UpdatedReturnDuringPeriod is written whether or not it is set.
                     /// RetrntoRedCarriedFL, declared after it, is left out when null.
                     /// </summary>
                     public string UpdatedReturnDuringPeriod  { get; set; }
            
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
            
                
                     /// <summary>
                     /// A new PartA_139_8AJson starts with AssessmentYear set to "2022". When
                     /// incoming JSON contains this key, deserialization overwrites that default.
                     /// If the key is absent, the initializer's value stays.
                     /// </summary>
                     public string AssessmentYear  { get; set; } = "2022" ;
            
            
                /// <summary>
                /// UpdatingIncJson is nested inside PartA_139_8AJson, and
                /// ReasonsForUpdatingIncDtlsJson is nested one level deeper inside it. Code outside
                /// must qualify both names through their enclosing classes.
                /// </summary>
                public class UpdatingIncJson
                {
                
                /// <summary>
                /// ReasonsForUpdatingIncDtls has no null rule, unlike most lists in this document.
                /// A null list follows the serializer's null setting instead of being dropped here.
                /// </summary>
                public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                
                    
                
                     /// <summary>
                     /// DateofNotice is kept as a string, so these classes apply no date format or
                     /// check. Whatever text is set is what gets written.
                     /// </summary>
                     public string DateofNotice  { get; set; }
            
                
                        /// <summary>
                        /// DateofNotice is skipped when null or empty, so a return without a notice
                        /// carries no DateofNotice key.
                        /// </summary>
                        public bool ShouldSerializeDateofNotice()
                        {
                          if(string.IsNullOrEmpty(DateofNotice)) return false;else
                          return true;
                        }
                    
                     /// <summary>
                     /// DIN follows the same rule as DateofNotice: it is written only when it holds
                     /// at least one character.
                     /// </summary>
                     public string DIN  { get; set; }
            
                
                        public bool ShouldSerializeDIN()
                        {
                          if(string.IsNullOrEmpty(DIN)) return false;else
                          return true;
                        }
                    
                public class ReasonsForUpdatingIncDtlsJson
                {
                    
                
            
                
                     /// <summary>
                     /// ReasonsForUpdatingIncome is a plain string with no omit rule. Each list
                     /// entry is written with this key even when the value is null.
                     /// </summary>
                     public string ReasonsForUpdatingIncome  { get; set; }
            
                }
                }
                /// <summary>
                /// RetrntoRedCarriedFLJson pairs the UnabsorbedDepreciation text with an optional
                /// UDYear object. That object holds a list of per-year details.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    
                
            
                
                     public string UnabsorbedDepreciation  { get; set; }
            
                
                /// <summary>
                /// When UDYear is null it is left out, so only UnabsorbedDepreciation appears.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UDYearJson UDYear { get; set; }
            
            
                public class UDYearJson
                {
                
                /// <summary>
                /// UnabsorbedDepreciationYearDtls carries no null rule. A null list is handled by
                /// the serializer's settings, while an empty list is written as [].
                /// </summary>
                public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                
                public class UnabsorbedDepreciationYearDtlsJson {
                
                        
                    
                         /// <summary>
                         /// UnabsorbedDepreciationYear is a string, so the year is written as given
                         /// with no parsing or range check.
                         /// </summary>
                         public string UnabsorbedDepreciationYear  { get; set; }
            
                        
                         public string ReturnFiledEffectFlg  { get; set; }
            
                        
                        /// <summary>
                        /// ReturnFiledEffectFlg is left out when null or empty.
                        /// UnabsorbedDepreciationYear and ReturnType, which sit around it, have no
                        /// such rule.
                        /// </summary>
                        public bool ShouldSerializeReturnFiledEffectFlg()
                        {
                          if(string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false;else
                          return true;
                        }
                    
                         public string ReturnType  { get; set; }
            
                }
                }
                }
                /// <summary>
                /// Applicable_139_8AJson holds the prior return's form, acknowledgement number and
                /// filing date. All three are strings, with no format checks in this class.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    
                
                        /// <summary>
                        /// The method comes before the ITRForm property it controls. Json.NET
                        /// matches it by name, so where it sits in the class has no effect.
                        /// </summary>
                        public bool ShouldSerializeITRForm()
                        {
                          if(string.IsNullOrEmpty(ITRForm)) return false;else
                          return true;
                        }
                    
                     public string ITRForm  { get; set; }
            
                
                     /// <summary>
                     /// AcknowledgementNo and OrigRetFiledDate have no ShouldSerialize method and
                     /// are written even when null.
                     /// </summary>
                     public string AcknowledgementNo  { get; set; }
            
                
                     public string OrigRetFiledDate  { get; set; }
            
                }
                }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            ///Schedule HP
            /// </summary>
            public class ScheduleHPJSon
            {
                /// <summary>
                /// A null PropertyDetails list is omitted, while an empty list is written as [].
                /// PassThroghIncome and TotalIncomeChargeableUnHP are always written, and neither
                /// is computed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }

                public long PassThroghIncome { get; set; }

                public long TotalIncomeChargeableUnHP { get; set; }

                #region "PropertyDetails"
                /// <summary>
                /// PropertyDetails
                /// </summary>
                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// HPSNo is a long with no omit rule, so an unnumbered property is written with
                    /// HPSNo 0.
                    /// </summary>
                    public long HPSNo { get; set; }                    


                    /// <summary>
                    /// The JSON key is AddressDetailWithZipCode, taken from the property name. The
                    /// type is Addressdetailwithzipcode8JSon, and the whole object is skipped when
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }

                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// PropCoOwnedFlg is omitted when null or empty. This lets a property with no
                    /// co-ownership answer carry no flag at all.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(this.PropCoOwnedFlg)) { return false; }
                        return true;
                    }
                    /// <summary>
                    /// AssessePercentShareProp is a double with no omit rule. It is written, as 0.0
                    /// when unset, even when PropCoOwnedFlg is left out.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    /// <summary>
                    /// CoOwners is omitted only when the list is null. Nothing here ties its
                    /// presence to PropCoOwnedFlg.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// The key ifLetOut keeps its lowercase first letter, because the property name
                    /// is used as the key.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// Rentdetails has no null rule. The RentdetailsSon object holds the stored
                    /// rent figures, and none of them is derived by code here.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    public class CoOwnersJson
                    {
                        /// <summary>
                        /// CoOwnersSNo is an int, while HPSNo on the parent is a long. Both are
                        /// written as 0 when unset.
                        /// </summary>
                        public int CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }

                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner each have their own ShouldSerialize
                        /// method. A co-owner entry can therefore carry either identifier, both, or
                        /// neither.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.PAN_CoOwner)) { return false; }
                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar_CoOwner)) { return false; }
                            return true;
                        }
                        /// <summary>
                        /// PercentShareProperty is a double with no omit rule, so it appears as 0.0
                        /// when unset.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                    }


                    public class TenantDetailsJson
                    {
                        /// <summary>
                        /// TenantSNo is an int and is written even when 0, because it has no omit
                        /// rule.
                        /// </summary>
                        public int TenantSNo { get; set; }

                        /// <summary>
                        /// NameofTenant is written as given, including null, since no
                        /// ShouldSerialize method covers it.
                        /// </summary>
                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// The three tenant identifiers, PAN, Aadhaar and PAN/TAN, are each dropped
                        /// independently when null or empty. Only the ones that are filled reach
                        /// the JSON.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANofTenant)) { return false; }
                            return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarofTenant)) { return false; }
                            return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANTANofTenant)) { return false; }
                            return true;
                        }

                    }
                }
                #endregion
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class Addressdetailwithzipcode8JSon
            {
                /// <summary>
                /// AddrDetail, CityOrTownOrDistrict, StateCode and CountryCode have no omit rule
                /// and are written even when null.
                /// </summary>
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public string CountryCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// PinCode is an int, so zero stands for "not set" and the key is then left out.
                /// For example, 0 means no PinCode key, while 123456 is written as a number. Any
                /// non-zero value is written, including negative ones.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0) { return true; } else { return false; }
                }

                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode is a string and is skipped when null or empty. An address can therefore
                /// carry PinCode, ZipCode, both or neither.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode)) { return false; }
                    return true;
                }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// ClosingStock
            /// </summary>
            public class Closingstock2JSon
            {
                /// <summary>
                /// Closingstock2JSon mirrors OpeningBalJSon, except that its total field is
                /// TotalClBal rather than TotalOpenBal. Neither total is computed from the cash
                /// fields.
                /// </summary>
                public long CashInHand { get; set; }

                public long CashInBank { get; set; }

                public long TotalClBal { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class DepreciationAllowITAct32JSon
            {
                /// <summary>
                /// The two depreciation parts and TotDeprAllowITAct are independent stored values,
                /// and no code here adds them up.
                /// </summary>
                public long DepreciationAllowUs32_1_ii { get; set; }

                public long DepreciationAllowUs32_1_i { get; set; }

                public long TotDeprAllowITAct { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class ExpDebToPLOthHeadDtlsJSon
            {
                /// <summary>
                /// ExpDebToPLOthHeadDtlsJSon has the same seven fields and keys as
                /// IncRecCredPLOthHeadDtlsJSon. They remain distinct classes, one for expenses and
                /// one for income.
                /// </summary>
                public long HouseProperty { get; set; }

                public long CapitalGains { get; set; }

                public long OtherSources { get; set; }

                public long Dividend { get; set; }

                public long OtherThanDividend { get; set; }

                public long UnderSec115BBF { get; set; }

                public long UnderSec115BBG { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class IncCredPLJSon
            {
                /// <summary>
                /// FirmShareInc, AOPBOISharInc, OthExempInc and TotExempInc are always written. The
                /// optional OtherExmptIncDtls list is omitted only when null.
                /// </summary>
                public long FirmShareInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                public long AOPBOISharInc { get; set; }

                public long OthExempInc { get; set; }

                public long TotExempInc { get; set; }

                /// <summary>
                /// Each OtherExmptIncDtlsJson entry pairs a free-text name with a whole-number
                /// amount. These entries are not summed into OthExempInc by these classes.
                /// </summary>
                public class OtherExmptIncDtlsJson
                {
                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }
                }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class IncRecCredPLOthHeadDtlsJSon
            {
                /// <summary>
                /// IncRecCredPLOthHeadDtlsJSon fields are plain longs, written as 0 when unset,
                /// because none has a ShouldSerialize method.
                /// </summary>
                public long HouseProperty { get; set; }

                public long CapitalGains { get; set; }

                public long OtherSources { get; set; }

                public long Dividend { get; set; }

                public long OtherThanDividend { get; set; }

                public long UnderSec115BBF { get; set; }

                public long UnderSec115BBG { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// OpeningBal
            /// </summary>
            public class OpeningBalJSon
            {
                /// <summary>
                /// OpeningBalJSon holds cash in hand and cash at bank with a stored total.
                /// TotalOpenBal is not recalculated here.
                /// </summary>
                public long CashInHand { get; set; }

                public long CashInBank { get; set; }

                public long TotalOpenBal { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Payments
            /// </summary>
            public class PaymentsJSon
            {
                /// <summary>
                /// The four fixed payment amounts are always written. OthersPayments is optional
                /// and dropped when null.
                /// </summary>
                public long RepaymentSecuredloan { get; set; }

                public long RepaymentUnsecuredloan { get; set; }

                public long RepaymentCreditors { get; set; }

                public long Commission { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
                /// <summary>
                /// TotalOthersPayments and TotalPayments are kept as given. They are not derived
                /// from OthersPayments or the fixed amounts.
                /// </summary>
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class ProfitFrmActCvrdJSon
            {
                /// <summary>
                /// Each rule's profit figure is a separate long, written as 0 when unset. The
                /// parent's TotalProfitFrmActCvrd is not computed from them.
                /// </summary>
                public long ProfitFrmActCvrdUndrRule7 { get; set; }

                public long ProfitFrmActCvrdUndrRule7A { get; set; }

                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class ProfitLossInclRefrdSecJSon
            {
                /// <summary>
                /// ProfitLossInclRefrdSecJSon is referenced only through an optional property that
                /// is dropped when null. Its own fields are always written once it exists.
                /// </summary>
                public long ProfitLossUs44AE { get; set; }

                public long ProfitLossUs44B { get; set; }

                public long ProfitLossUs44BB { get; set; }

                public long ProfitLossUs44BBA { get; set; }

                public long ProfitLossUs44BBB { get; set; }

                public long ProfitLossUs44D { get; set; }

                public long ProfitLossUs44DA { get; set; }

                public long ProfitChapterXIIG { get; set; }

                public long FirstSchITActOthr115B { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Receipts
            /// </summary>
            public class ReceiptsJSon
            {
                /// <summary>
                /// Interest and Dividend are always written. SaleOfAssets and OthersIncRec are
                /// omitted when null.
                /// </summary>
                public long Interest { get; set; }

                public long Dividend { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }
                /// <summary>
                /// TotalSaleofAssets and TotOthersReceiptsOnly are stored next to their optional
                /// detail objects. They are written even when those objects are left out.
                /// </summary>
                public long TotalSaleofAssets { get; set; }

                public long RlznDuesDebtors { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
                public long TotOthersReceiptsOnly { get; set; }

                /// <summary>
                /// TotalOfReceipts is a stored figure that no code here adds up.
                /// </summary>
                public long TotalOfReceipts { get; set; }

                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }

                    /// <summary>
                    /// SaleOfAssetsDtlsJSon is nested inside ReceiptsJSon.SaleOfAssetsJSon. It has
                    /// the same OthNatOfInc and OthAmount keys as the top-level detail classes, but
                    /// it is a separate type.
                    /// </summary>
                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }

                        public long OthAmount { get; set; }
                    }
                }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// RentdetailsSon
            /// </summary>
            public class RentdetailsSon
            {
                public long AnnualLetableValue { get; set; }

                public long RentNotRealized { get; set; }

                public long LocalTaxes { get; set; }

                public long TotalUnrealizedAndTax { get; set; }

                public long BalanceALV { get; set; }

                public long AnnualOfPropOwned { get; set; }
                /// <summary>
                /// ThirtyPercentOfBalance is stored as supplied, and no code here computes it from
                /// BalanceALV.
                /// </summary>
                public long ThirtyPercentOfBalance { get; set; }

                public long IntOnBorwCap { get; set; }

                public long TotalDeduct { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }

                /// <summary>
                /// IncomeOfHP is a stored result, like the other totals in RentdetailsSon. These
                /// classes do not derive it from the figures above.
                /// </summary>
                public long IncomeOfHP { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class OthersIncRecJSon
            {
                /// <summary>
                /// OthersIncDtls holds Othersincdtls items, declared at this level rather than
                /// nested. A null list is dropped, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Othersincdtls> OthersIncDtls { get; set; }
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// OthersPayments
            /// </summary>
            public class OthersPaymentsJSon
            {
                /// <summary>
                /// OthersPaymentsDtls is dropped when null. Its elements are
                /// OthersPaymentsDtlsJSon, declared at this level.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
                
            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            public class OthersPaymentsDtlsJSon
            {
                /// <summary>
                /// OthersPaymentsDtlsJSon produces the same JSON shape as Othersincdtls and
                /// SaleOfAssetsDtlsJSon: OthNatOfInc and OthAmount. Because they are separate
                /// types, a list of one cannot be assigned to a property expecting another.
                /// </summary>
                public string OthNatOfInc { get; set; }

                public long OthAmount { get; set; }

            }
            // Taken from ITR6MainJson (ITR6MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// This class is shared by name through OthersIncRecJSon. Renaming or moving it changes
            /// every schedule that uses it.
            /// </summary>
            public class Othersincdtls
            {
                /// <summary>
                /// OthNatOfInc has no omit rule, so a null description is written under the
                /// serializer's null setting. OthAmount is written as 0 when unset.
                /// </summary>
                public string OthNatOfInc { get; set; }

                public long OthAmount { get; set; }
            

            }
        }
    }
}
