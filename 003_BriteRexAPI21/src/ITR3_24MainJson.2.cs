/*
 * Defines a tree of plain classes that Newtonsoft.Json turns into JSON and reads back: wrapper
 * classes that hold lists of detail rows, an audit-information block, balance-sheet, manufacturing
 * and trading account trees, and part of a profit-and-loss holder. Every property is an
 * auto-property, so no value is computed or checked here. The shape of the output comes from the
 * property names, a few JsonProperty renames, NullValueHandling.Ignore attributes and the
 * ShouldSerializeX methods that Json.NET finds by naming convention while writing. Those methods
 * drop a property whose string is null or empty or whose long is zero. Properties with neither
 * mechanism are written even when null or zero under default serializer settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Wrapper that puts the director rows under a CompDirectorPrvYrDtls key; a null list
            /// removes the key from the output, while an empty list is still written as [].
            /// </summary>
            public class CompDirectorPrvYrJSon
            {
                /// <summary>
                /// Ignore applies in both directions: on writing, a null list is skipped, and on
                /// reading, an explicit JSON null for this key leaves the property as it was
                /// instead of assigning null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<CompDirectorPrvYrDtlsJSon> CompDirectorPrvYrDtls { get; set; }
            }
            /// <summary>
            /// One row of the director list. NameOfCompany, CompanyType and SharesTypes have no
            /// ShouldSerialize method, so they are written even when null, while PAN and DIN are
            /// left out when blank.
            /// </summary>
            public class CompDirectorPrvYrDtlsJSon
            {
                public string NameOfCompany { get; set; }
                public string CompanyType { get; set; }
                public string PAN { get; set; }
                /// <summary>
                /// Json.NET looks up a public bool method named ShouldSerialize plus the exact
                /// property name and calls it before writing that property. This one returns false
                /// for null or "", so the PAN key is omitted; a whitespace value such as " " still
                /// passes and is written. The method has no effect on reading, and renaming PAN
                /// without renaming the method silently breaks the link.
                /// </summary>
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN))
                        return false;
                    else
                        return true;
                }
                public string SharesTypes { get; set; }
                public string DIN { get; set; }
                /// <summary>
                /// Same rule as for PAN: a null or empty DIN is left out of the JSON, and any other
                /// text is written verbatim.
                /// </summary>
                public bool ShouldSerializeDIN()
                {
                    if (string.IsNullOrEmpty(DIN))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Wrapper for the partner rows; the JSON key is PartnerInFirmDtls, taken from the
            /// property name rather than from the class name, and it is dropped only when the list
            /// is null.
            /// </summary>
            public class PartnerinfirmJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
            }
            /// <summary>
            /// Unlike the other row classes, neither property has a ShouldSerialize method, so an
            /// unfilled row is written as {"NameOfFirm":null,"PAN":null} under default settings
            /// rather than losing its keys.
            /// </summary>
            public class PartnerinfirmdtlJSon
            {
                public string NameOfFirm { get; set; }
                public string PAN { get; set; }
            }

            /// <summary>
            /// Wrapper for the unlisted-share rows, nested under HeldUnlistedEqShrPrYrDtls and
            /// omitted only when the list is null.
            /// </summary>
            public class HeldunlistedeqshrpryrJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
            }
            /// <summary>
            /// One holding row. Some numeric fields are always written and others are left out at
            /// zero, so a row can carry any subset of the optional price and transfer figures.
            /// Nothing here relates the share counts or costs to one another.
            /// </summary>
            public class HeldunlistedeqshrpryrdtlJSon
            {
                public string NameOfCompany { get; set; }
                public string CompanyType { get; set; }
                public string PAN { get; set; }
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The opening-balance pair has no ShouldSerialize methods, so both numbers are
                /// written even when they are 0.
                /// </summary>
                public long OpngBalNumberOfShares { get; set; }
                public long OpngBalCostOfAcquisition { get; set; }
                public long ShrAcqDurYrNumberOfShares { get; set; }
                /// <summary>
                /// The test is != 0, not &gt; 0: a value of 0 drops the key, while 250 or a
                /// negative value such as -3 is written unchanged.
                /// </summary>
                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                {
                    if (ShrAcqDurYrNumberOfShares != 0)
                        return true;
                    else
                        return false;

                }
                /// <summary>
                /// The date is kept as a plain string with no parsing or format check, so whatever
                /// text is assigned is written as is, unless it is null or empty.
                /// </summary>
                public string DateOfSubscrPurchase { get; set; }
                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                        return false;
                    else
                        return true;
                }
                public long FaceValuePerShare { get; set; }
                /// <summary>
                /// FaceValuePerShare, IssuePricePerShare and PurchasePricePerShare are each tested
                /// on their own, so a row where only PurchasePricePerShare is non-zero writes just
                /// that one of the three keys.
                /// </summary>
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (FaceValuePerShare != 0)
                        return true;
                    else
                        return false;
                }
                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (IssuePricePerShare != 0)
                        return true;
                    else
                        return false;
                }
                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (PurchasePricePerShare != 0)
                        return true;
                    else
                        return false;
                }
                public long ShrTrnfNumberOfShares { get; set; }
                /// <summary>
                /// The transfer count and the sale consideration are dropped independently, so a
                /// row can carry a non-zero count with no consideration key, or the reverse.
                /// </summary>
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (ShrTrnfNumberOfShares != 0)
                        return true;
                    else
                        return false;
                }
                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (ShrTrnfSaleConsideration != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The closing-balance pair is always written, 0 included, and is stored exactly as
                /// assigned rather than worked out from the other share fields.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }
                public long ClsngBalCostOfAcquisition { get; set; }
            }

            /// <summary>
            /// Both child blocks carry Ignore, so a holder with neither set is written as {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }
            }

            /// <summary>
            /// Audit block. LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg have
            /// no ShouldSerialize method and are written even when null. The remaining strings are
            /// dropped when null or empty, AckNum44AB is dropped at zero, and the nested objects
            /// and lists are dropped only when null.
            /// </summary>
            public class AuditinfoJSon
            {
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }
                /// <summary>
                /// TotalSalesExcOneCr, AgrOFAllAmtsRcvd and AgrOFAllPayMade are strings, so the
                /// null-or-empty test applies rather than a zero test; a value of "0" is non-empty
                /// and is written.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade))
                        return false;
                    else
                        return true;
                }
                public string LiableSec44ABflg { get; set; }
                /// <summary>
                /// This property relies on the attribute instead of a ShouldSerialize method, so
                /// only null is dropped; an empty string is still written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Cndnfor44AB { get; set; }
                /// <summary>
                /// A null BiiDetails removes the key; a non-null one is written with all four of
                /// its keys, because the nested class has no skip rules.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BiiDetailsJSon BiiDetails { get; set; }
                /// <summary>
                /// Nested inside AuditinfoJSon, so other code names it
                /// AuditinfoJSon.BiiDetailsJSon.
                /// </summary>
                public class BiiDetailsJSon
                {
                    /// <summary>
                    /// A C# identifier cannot start with a digit, so the property is named Us44AD
                    /// and the attribute maps it to the JSON key "44AD" for both writing and
                    /// reading; the three properties below follow the same pattern.
                    /// </summary>
                    [JsonProperty("44AD")]
                    public string Us44AD { get; set; }
                    [JsonProperty("44ADA")]
                    public string Us44ADA { get; set; }
                    [JsonProperty("44AE")]
                    public string Us44AE { get; set; }
                    [JsonProperty("44BB")]
                    public string Us44BB { get; set; }
                }
                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The audit dates are kept as strings with no parsing, so the text passes through
                /// unchanged, and an empty string drops the key just as null does.
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate))
                        return false;
                    else
                        return true;
                }
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName))
                        return false;
                    else
                        return true;
                }
                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo))
                        return false;
                    else
                        return true;
                }
                public string AudFrmName { get; set; }
                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(AudFrmName))
                        return false;
                    else
                        return true;
                }
                public string AudFrmRegNo { get; set; }
                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(AudFrmRegNo))
                        return false;
                    else
                        return true;
                }
                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN))
                        return false;
                    else
                        return true;
                }
                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar))
                        return false;
                    else
                        return true;
                }
                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate))
                        return false;
                    else
                        return true;
                }
                public long AckNum44AB { get; set; }
                /// <summary>
                /// A zero acknowledgement number is treated as absent and left out; any non-zero
                /// value, including a negative one, is written.
                /// </summary>
                public bool ShouldSerializeAckNum44AB()
                {
                    if (AckNum44AB != 0)
                        return true;
                    else
                        return false;
                }
                public string UDIN { get; set; }
                public bool ShouldSerializeUDIN()
                {
                    if (string.IsNullOrEmpty(UDIN))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Written even when null, unlike AccountAuditFlag directly below, which is dropped
                /// when null or empty.
                /// </summary>
                public string LiableSec92Eflg { get; set; }
                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The 92E details object is dropped only when null; if it is non-null but both of
                /// its fields are blank or zero, it still appears as an empty {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }
                /// <summary>
                /// Both audit lists are dropped when null. An empty list is written as [], and each
                /// element follows its own class's skip rules.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
            }
            /// <summary>
            /// Both members are conditional, so an instance with an empty DateOfAudit and an
            /// AckNum92E of 0 serializes as {}.
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
                public long AckNum92E { get; set; }
                public bool ShouldSerializeAckNum92E()
                {
                    if (AckNum92E != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Every property here is conditional, so a row with nothing set becomes {} inside the
            /// AuditReportDetails array rather than being removed from it.
            /// </summary>
            public class AuditReportDetailsJSon
            {
                public string AuditReportAct { get; set; }
                public bool ShouldSerializeAuditReportAct()
                {
                    if (string.IsNullOrEmpty(AuditReportAct))
                        return false;
                    else
                        return true;
                }
                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(AuditReportActOthers))
                        return false;
                    else
                        return true;
                }
                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection))
                        return false;
                    else
                        return true;
                }
                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag))
                        return false;
                    else
                        return true;
                }
                public string OthAuditDtlsOthThanITAct { get; set; }
                public bool ShouldSerializeOthAuditDtlsOthThanITAct()
                {
                    if (string.IsNullOrEmpty(OthAuditDtlsOthThanITAct))
                        return false;
                    else
                        return true;
                }
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Row used by the AuditDetails list. Every field is dropped when blank or zero, so the
            /// output holds only the values that were actually filled in.
            /// </summary>
            public class AuditdetailJSon
            {
                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection))
                        return false;
                    else
                        return true;
                }
                public string AuditFlag { get; set; }
                public bool ShouldSerializeAuditFlag()
                {
                    if (string.IsNullOrEmpty(AuditFlag))
                        return false;
                    else
                        return true;
                }
                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Both mechanisms act here. The ShouldSerialize method also drops "", which the
                /// attribute alone would write. The attribute makes an explicit JSON null on
                /// reading leave the current value in place.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
                public long AckNumOth { get; set; }
                /// <summary>
                /// Zero means absent for this number, so the key appears only when AckNumOth is
                /// non-zero.
                /// </summary>
                public bool ShouldSerializeAckNumOth()
                {
                    if (AckNumOth != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Holder for the business-nature rows, omitted only when the list is null.
            /// </summary>
            public class NatofbusJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }
            /// <summary>
            /// Code has no skip rule and is written even when null, while TradeName1 and
            /// Description are dropped when null or empty.
            /// </summary>
            public class NatureofbusinessJSon
            {
                public string Code { get; set; }
                public string TradeName1 { get; set; }
                public bool ShouldSerializeTradeName1()
                {
                    if (string.IsNullOrEmpty(TradeName1))
                        return false;
                    else
                        return true;
                }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// FundSrc and FundApply carry no Ignore attribute, so under default settings an unset
            /// one is written as null. NoBooksOfAccBS is dropped entirely when null.
            /// </summary>
            public class PARTA_BSJSon
            {
                public FundSrcJSon FundSrc { get; set; }
                public FundapplyJSon FundApply { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }
            /// <summary>
            /// Source side of the balance-sheet tree. Its child objects are written as null when
            /// unset, and its longs are written even at 0.
            /// </summary>
            public class FundSrcJSon
            {
                public PropfundJSon PropFund { get; set; }
                public LoanfundsJSon LoanFunds { get; set; }
                public long DeferredTax { get; set; }
                public AdvancesJson Advances { get; set; }
                /// <summary>
                /// Nested inside FundSrcJSon, so other code names it FundSrcJSon.AdvancesJson;
                /// TotalAdvances is stored as assigned and is not computed from FromPrsn and
                /// FromOthers.
                /// </summary>
                public class AdvancesJson
                {
                    public long FromPrsn { get; set; }
                    public long FromOthers { get; set; }
                    public long TotalAdvances { get; set; }
                }
                /// <summary>
                /// TotFundSrc, like every Tot field in this tree, is a plain stored value; no class
                /// here sums or checks the figures below it.
                /// </summary>
                public long TotFundSrc { get; set; }
            }
            /// <summary>
            /// The JSON nests ResrNSurp inside PropFund, so the JSON path to a reserve is
            /// PropFund.ResrNSurp.RevResr and so on.
            /// </summary>
            public class PropfundJSon
            {
                public long PropCap { get; set; }
                public ResrnsurpJSon ResrNSurp { get; set; }
                public long TotPropFund { get; set; }
            }
            public class ResrnsurpJSon
            {
                public long RevResr { get; set; }
                public long CapResr { get; set; }
                public long StatResr { get; set; }
                public long OthResr { get; set; }
                public long TotResrNSurp { get; set; }
            }
            /// <summary>
            /// Groups the secured and unsecured loan objects; a null child is written as null, not
            /// left out.
            /// </summary>
            public class LoanfundsJSon
            {
                public SecrloanJSon SecrLoan { get; set; }
                public UnsecrloanJSon UnsecrLoan { get; set; }

                public long TotLoanFund { get; set; }
            }
            /// <summary>
            /// The rupee loan is a further nested object, so secured loans are split over two
            /// levels: ForeignCurrLoan directly here and the bank and other figures inside
            /// RupeeLoan.
            /// </summary>
            public class SecrloanJSon
            {
                public long ForeignCurrLoan { get; set; }
                public RupeeloanJSon RupeeLoan { get; set; }
                public long TotSecrLoan { get; set; }
            }
            public class RupeeloanJSon
            {
                public long FrmBank { get; set; }
                public long FrmOthrs { get; set; }
                public long TotRupeeLoan { get; set; }
            }
            /// <summary>
            /// Has the same member names as RupeeloanJSon but is a separate type; the two are told
            /// apart only by where they sit in the JSON, under SecrLoan.RupeeLoan versus
            /// UnsecrLoan.
            /// </summary>
            public class UnsecrloanJSon
            {
                public long FrmBank { get; set; }
                public long FrmOthrs { get; set; }
                public long TotUnSecrLoan { get; set; }
            }
            /// <summary>
            /// Application side of the balance-sheet tree; the four child objects have no Ignore
            /// attribute and appear as null when unset.
            /// </summary>
            public class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }
                public InvestmentsJSon Investments { get; set; }
                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }
                public MiscadjustJSon MiscAdjust { get; set; }
                public long TotFundApply { get; set; }
            }
            /// <summary>
            /// GrossBlock, Depreciation and NetBlock are independent stored numbers; NetBlock is
            /// not derived from the other two here.
            /// </summary>
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long NetBlock { get; set; }
                public long CapWrkProg { get; set; }
                public long TotFixedAsset { get; set; }
            }
            public class InvestmentsJSon
            {
                public LongterminvJson LongTermInv { get; set; }
                public TradeinvJSon TradeInv { get; set; }
                public long TotInvestments { get; set; }
            }
            /// <summary>
            /// Property names become JSON keys exactly as spelled under the default contract
            /// resolver, so renaming GovOthSecUnQoted or any other property changes the key in the
            /// output.
            /// </summary>
            public class LongterminvJson
            {
                public long GovtOthSecQuoted { get; set; }
                public long GovOthSecUnQoted { get; set; }
                public long TotLongTermInv { get; set; }
            }
            public class TradeinvJSon
            {
                public long EquityShares { get; set; }
                public long PreferShares { get; set; }
                public long Debenture { get; set; }
                public long TotTradeInv { get; set; }
            }
            /// <summary>
            /// Holds current liabilities as well as current assets, and NetCurrAsset is a separate
            /// stored number rather than a difference worked out here.
            /// </summary>
            public class CurrassetloanadvJSon
            {
                public CurrassetJSon CurrAsset { get; set; }
                public LoanadvJSon LoanAdv { get; set; }
                public long TotCurrAssetLoanAdv { get; set; }
                public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }
                public long NetCurrAsset { get; set; }
            }
            public class CurrassetJSon
            {
                public InventoriesJSon Inventories { get; set; }
                public long SndryDebtors { get; set; }
                public CashorbankbalJSon CashOrBankBal { get; set; }
                public long OthCurrAsset { get; set; }
                public long TotCurrAsset { get; set; }
            }
            /// <summary>
            /// TotInventries is written under that exact spelling, since the property name is the
            /// key.
            /// </summary>
            public class InventoriesJSon
            {
                public long StoresConsumables { get; set; }
                public long RawMatl { get; set; }
                public long StkInProcess { get; set; }
                public long FinOrTradGood { get; set; }
                public long TotInventries { get; set; }
            }
            public class CashorbankbalJSon
            {
                public long CashinHand { get; set; }
                public long BankBal { get; set; }
                public long TotCashOrBankBal { get; set; }
            }
            public class LoanadvJSon
            {
                public long AdvRecoverable { get; set; }
                public long Deposits { get; set; }
                public long BalWithRevAuth { get; set; }
                public long TotLoanAdv { get; set; }
            }
            /// <summary>
            /// Splits current liabilities and provisions into two child objects, with a separately
            /// stored combined total.
            /// </summary>
            public class CurrliabilitiesprovJSon
            {
                public CurrliabilitiesJSon CurrLiabilities { get; set; }
                public ProvisionsJSon Provisions { get; set; }
                public long TotCurrLiabilitiesProvision { get; set; }
            }
            public class CurrliabilitiesJSon
            {
                public long SundryCred { get; set; }
                public long LiabForLeasedAsset { get; set; }
                public long AccrIntonLeasedAsset { get; set; }
                public long AccrIntNotDue { get; set; }
                public long TotCurrLiabilities { get; set; }
            }

            public class ProvisionsJSon
            {
                public long ITProvision { get; set; }
                public long ELSuperAnnGratProvision { get; set; }
                public long OthProvision { get; set; }
                public long TotProvisions { get; set; }
            }
            public class MiscadjustJSon
            {
                public long MiscExpndr { get; set; }
                public long DefTaxAsset { get; set; }
                public long AccumaltedLosses { get; set; }
                public long TotMiscAdjust { get; set; }
            }

            /// <summary>
            /// Flat set of four amounts used when books of account are not kept; dropped by its
            /// parent only when null, and all four numbers are written even at 0.
            /// </summary>
            public class NobooksofaccbsJSon
            {
                public long TotSundryDbtAmt { get; set; }
                public long TotSundryCrdAmt { get; set; }
                public long TotStkInTradAmt { get; set; }
                public long CashBalAmt { get; set; }
            }

            /// <summary>
            /// Manufacturing account with two child objects and a stored CostOfGoodsPrdcd; an unset
            /// child object is written as null under default settings.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set; }
                public ClosingstockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Despite its name, this class carries purchases, wages, direct expenses and factory
            /// overheads in addition to the opening stock figures, each as a separate long with no
            /// skip rule.
            /// </summary>
            public class OpeninginventoryJSon
            {
                public long OpngStckRawMat { get; set; }
                public long OpngStckWrkinPrgrs { get; set; }
                public long OpngInvntryTotal { get; set; }
                public long Purchases { get; set; }
                public long DirectWages { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long OthDirectExpenses { get; set; }
                public long IndirectWages { get; set; }
                public long FactoryRentAndRates { get; set; }
                public long FactoryInsurance { get; set; }
                public long FactoryFuelAndPower { get; set; }
                public long FactoryGeneralExpenses { get; set; }
                public long DeprctnOfFactoryMachinery { get; set; }
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// Closing stock figures; ClsngStckTotal is stored as assigned, not summed from the two
            /// fields above.
            /// </summary>
            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Trading account. Its longs have no ShouldSerialize methods and are written even at
            /// 0; only the two detail lists are dropped when null.
            /// </summary>
            public class TradingaccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// An empty list is still written as []; only null removes the
                /// OtherOperatingRevenueDtls key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                /// <summary>
                /// Nested inside TradingaccountJSon and distinct from the class of the same simple
                /// name inside DutyTaxPayJson; it lacks CustomDuty, CounterVailDuty and SplAddDuty.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    public long TotExciseCustomsVAT { get; set; }
                }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                /// <summary>
                /// Rows of nature-of-income and amount pairs, dropped only when the list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                /// <summary>
                /// Refers to the top-level DutyTaxPayJson, whose inner ExciseCustomsVATJson has
                /// three more members than the one nested in this class.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long TurnoverIntradayTrd { get; set; }
                public long IncomeIntradayTrd { get; set; }
            }
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                /// <summary>
                /// Same simple name as the class in TradingaccountJSon but a different type, so
                /// code must qualify it as DutyTaxPayJson.ExciseCustomsVATJson; the extra members
                /// are CustomDuty, CounterVailDuty and SplAddDuty.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public long CustomDuty { get; set; }
                    public long CounterVailDuty { get; set; }
                    public long SplAddDuty { get; set; }
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    public long TotExciseCustomsVAT { get; set; }
                }
            }
            /// <summary>
            /// Name and amount pair for one entry in OtherOperatingRevenueDtls; both are written
            /// even when null or 0.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }
            /// <summary>
            /// Name and amount pair for one entry in OtherIncDtls; Amount is written even when it
            /// is 0.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            public partial class PARTA_PLJSon
            {
                /// <summary>
                /// The credits, debits and tax-provision objects have no Ignore attribute, so an
                /// unset one is written as null under default settings.
                /// </summary>
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }
                /// <summary>
                /// The two 44AD members and the two 44ADA members carry Ignore, so any of them left
                /// null disappears from the output, while an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }

            }
        }
    }
}
