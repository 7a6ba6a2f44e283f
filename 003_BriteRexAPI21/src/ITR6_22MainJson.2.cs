/*
 * Defines the object graph that Json.NET turns into JSON for a return's general Part A data and
 * its balance sheet, nested inside ITR6_22MainJson.ITRJSon. Callers fill plain properties, and
 * Json.NET walks down from PartA_GEN2For6JSon or PARTA_BSFor6FrmAY13JSon through the nested
 * classes, naming each key after its C# property. Two mechanisms trim the output:
 * NullValueHandling.Ignore drops a null object or list, and each ShouldSerializeX method drops
 * string X when it is null or empty. Numeric fields are value types, so they are always written,
 * as 0 when never set, and every total holds only what the caller assigns.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            #region Schedule Part A 

            #region Part A General
            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// NullValueHandling.Ignore removes the key only when the list is null. An empty
                /// list is still written as "ShareHolderInfo": [], so leave the property null to
                /// omit it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }

                /// <summary>
                /// Same null-only rule as ShareHolderInfo. Each OwnershipInfoJSon element applies
                /// its own ShouldSerialize checks to OwnerPAN and OwnerAadhaar.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }

                /// <summary>
                /// The immediate and ultimate parent lists use two separate classes with identical
                /// members, so a member added to one class does not appear in the other array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }

                /// <summary>
                /// NatureOfComp is a single object, not a list, and the whole key disappears when
                /// it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public NatureOfCompJSon NatureOfComp { get; set; }

                /// <summary>
                /// The JSON key is NatOfBus, taken from the property and not from the class
                /// NatOfBusJson. No PropertyName is set here, so renaming the property renames the
                /// key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public NatOfBusJson NatOfBus { get; set; }

                #region NatOfBus

                /// <summary>
                /// Wrapper whose only member is the NatureOfBusiness list. Because both the wrapper
                /// and the list are null-ignored, a null list yields "NatOfBus": {} while a null
                /// wrapper drops the key entirely.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    public class NatureOfBusinessJson
                    {

                        /// <summary>
                        /// Code has neither an attribute nor a ShouldSerialize method. A null Code
                        /// is therefore written as null unless serializer settings say otherwise,
                        /// and an empty Code is written as "".
                        /// </summary>
                        public string Code { get; set; }

                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by the pattern ShouldSerialize plus the
                        /// property name and calls it before writing TradeName1, so renaming the
                        /// property alone silently disables the check. Example: TradeName1 = ""
                        /// gives no TradeName1 key, while TradeName1 = " " is written, because
                        /// IsNullOrEmpty does not treat whitespace as empty.
                        /// </summary>
                        public bool ShouldSerializeTradeName1()
                        {
                            if (string.IsNullOrEmpty(TradeName1)) { return false; }
                            else { return true; }
                        }
                        public string Description { get; set; }
                        /// <summary>
                        /// Same pattern on one line: Description is omitted when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(Description)) return false; else return true; }
                    }

                }
                #endregion


                #region AuditDetails92E
                /// <summary>
                /// Holds only DateOfAudit as a string. No date parsing or format is applied, so the
                /// text is written exactly as set.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                }
                #endregion

                #region  AuditInfo

                /// <summary>
                /// Only AudFrmName, AudFrmRegNo and AudFrmAadhaar are conditional here.
                /// AuditReportFurnishDate, AuditorName, AuditorMemNo, AudFrmPAN and AuditDate are
                /// always written, as null when unset under default settings.
                /// </summary>
                public class AuditInfoJSon
                {

                    public string AuditReportFurnishDate { get; set; }

                    public string AuditorName { get; set; }

                    public string AuditorMemNo { get; set; }

                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }

                    public string AudFrmRegNo { get; set; }
                    public bool ShouldSerializeAudFrmRegNo() { if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true; }

                    /// <summary>
                    /// Unlike the other firm fields, AudFrmPAN has no ShouldSerialize method, so an
                    /// empty value still appears as "".
                    /// </summary>
                    public string AudFrmPAN { get; set; }

                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }

                    public string AuditDate { get; set; }


                }
                #endregion

                #region AuditDetails 

                /// <summary>
                /// Only AnyOtherSection is dropped when empty. AuditedSection, AuditFlag and
                /// DateOfAudit are always emitted.
                /// </summary>
                public class AuditDetailsJSon
                {

                    public string AuditedSection { get; set; }

                    public string AnyOtherSection { get; set; }
                    public bool ShouldSerializeAnyOtherSection() { if (string.IsNullOrEmpty(AnyOtherSection)) return false; else return true; }

                    /// <summary>
                    /// AuditFlag is a string, not a bool, so whatever text the caller sets is
                    /// written verbatim with no check in this class.
                    /// </summary>
                    public string AuditFlag { get; set; }

                    public string DateOfAudit { get; set; }


                }
                #endregion

                #region AuditReportDetails

                /// <summary>
                /// AuditReportActOthers is the only conditional member. AuditReportAct,
                /// AuditReportSection, OtherITActFlag and AuditReportDate are written even when
                /// null.
                /// </summary>
                public class AuditReportDetailsJSon
                {

                    public string AuditReportAct { get; set; }

                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers() { if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true; }

                    public string AuditReportSection { get; set; }

                    public string OtherITActFlag { get; set; }

                    public string AuditReportDate { get; set; }

                }
                #endregion

                #region BusOrganisation
                /// <summary>
                /// The nested address is the only member that can be left out, and only when it is
                /// null. Every string here is always written.
                /// </summary>
                public class BusOrganisationJSon
                {

                    public string BusOrgType { get; set; }

                    public string CompName { get; set; }

                    public string BusOrgPAN { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    /// <summary>
                    /// DateOfBusinessOrg is a plain string and is written as given, null included.
                    /// </summary>
                    public string DateOfBusinessOrg { get; set; }

                }

                #endregion

                #region Holdingstatus

                /// <summary>
                /// Groups a string flag with two lists. HoldingCompDetailJSon.CompDetails is
                /// null-ignored but SubsidiaryCompDetailJSon.CompDetails is not, so a null
                /// subsidiary CompDetails is written as "CompDetails": null under default settings.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }

                    /// <summary>
                    /// A null list is dropped, but an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }

                    public class HoldingCompDetailJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }

                        /// <summary>
                        /// Here AddressDetailWithZipCode carries no NullValueHandling attribute,
                        /// unlike the address properties on the outer classes, so a null address is
                        /// written as null. CompPAN is the only member that can be omitted.
                        /// </summary>
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }

                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN() { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                            /// <summary>
                            /// A double, not a decimal, so a value like 33.33 is stored as the
                            /// nearest binary double. Json.NET writes doubles with a decimal point,
                            /// so an unset value appears as 0.0 and 12.5 as 12.5.
                            /// </summary>
                            public double CompSharePercent { get; set; }

                        }

                    }
                    public class SubsidiaryCompDetailJSon
                    {
                        /// <summary>
                        /// Compared with HoldingCompDetailJSon.CompDetails, this property has no
                        /// NullValueHandling attribute, so null is emitted rather than skipped.
                        /// </summary>
                        public Compdetails1JSon CompDetails { get; set; }

                        /// <summary>
                        /// Same members and the same ShouldSerializeCompPAN rule as
                        /// CompDetailsJSon, but a separate class, so a member added to one does not
                        /// appear in the other.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }

                            public string CompPAN { get; set; }

                            public bool ShouldSerializeCompPAN() { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                            public double CompSharePercent { get; set; }

                        }
                    }
                }
                #endregion

                #region KeyPersons
                /// <summary>
                /// Each of KeyPerPAN, KeyPersnAadhaar and DirectorIdNo is dropped when null or
                /// empty, so a person's entry can carry any subset of the three. PersonName and
                /// Designation are always written.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }

                    public string Designation { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public string KeyPerPAN { get; set; }

                    public bool ShouldSerializeKeyPerPAN() { if (string.IsNullOrEmpty(KeyPerPAN)) return false; else return true; }

                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar() { if (string.IsNullOrEmpty(KeyPersnAadhaar)) return false; else return true; }

                    public string DirectorIdNo { get; set; }

                    public bool ShouldSerializeDirectorIdNo() { if (string.IsNullOrEmpty(DirectorIdNo)) return false; else return true; }

                }

                #endregion

                #region ShareHolderInfo



                /// <summary>
                /// Example: ShareHolderInfoName "A", PercentageOfShare 25, ShareHolderPAN "" and
                /// ShareHolderAadhaar null serialize to ShareHolderInfoName and PercentageOfShare
                /// (25.0) only, plus AddressDetailWithZipCode when it is set.
                /// </summary>
                public class ShareHolderInfoJSon
                {

                    public string ShareHolderInfoName { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    /// <summary>
                    /// No range check is applied, and nothing in these classes keeps the
                    /// percentages across the list within 100.
                    /// </summary>
                    public double PercentageOfShare { get; set; }


                    public string ShareHolderPAN { get; set; }
                    public bool ShouldSerializeShareHolderPAN() { if (string.IsNullOrEmpty(ShareHolderPAN)) return false; else return true; }

                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar() { if (string.IsNullOrEmpty(ShareHolderAadhaar)) return false; else return true; }

                }
                #endregion

                #region OwnershipInfo


                /// <summary>
                /// Same layout and rules as ShareHolderInfoJSon, but with Owner-prefixed names, so
                /// the JSON keys differ accordingly.
                /// </summary>
                public class OwnershipInfoJSon
                {

                    public string OwnerName { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public double PercentageOfShare { get; set; }


                    public string OwnerPAN { get; set; }

                    public bool ShouldSerializeOwnerPAN() { if (string.IsNullOrEmpty(OwnerPAN)) return false; else return true; }

                    public string OwnerAadhaar { get; set; }

                    public bool ShouldSerializeOwnerAadhaar() { if (string.IsNullOrEmpty(OwnerAadhaar)) return false; else return true; }

                }


                #endregion

                #region FrnCompImmediatePrntCompDtls


                /// <summary>
                /// Name, CountryOfResidence and TaxpayerRegNumber are always written. PAN is the
                /// only string that can be omitted.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {

                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    /// <summary>
                    /// Free text from the caller. Nothing here maps or checks it.
                    /// </summary>
                    public string CountryOfResidence { get; set; }

                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }

                    public string TaxpayerRegNumber { get; set; }


                }


                #endregion

                #region FrnCompUltimatePrntCompDtls


                public class FrnCompUltimatePrntCompDtlsJSon
                {

                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public string CountryOfResidence { get; set; }

                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }

                    public string TaxpayerRegNumber { get; set; }


                }

                #endregion

                #region NatureOfComp


                /// <summary>
                /// Every flag is a string with neither a ShouldSerialize method nor an attribute,
                /// so all eight keys appear in the output, as null when unset under default
                /// settings.
                /// </summary>
                public class NatureOfCompJSon
                {

                    public string PubSectCompUs2_36AFlg { get; set; }

                    public string RBICompFlg { get; set; }

                    public string CompLes40PercSharGovRBIFlg { get; set; }

                    public string BankCompUs5Flg { get; set; }

                    public string SchedBankOfRBIActFlg { get; set; }

                    public string CompWithIRDARegisterFlg { get; set; }

                    public string NonBankFIICompFlg { get; set; }

                    public string CompanyUnlistedFlag { get; set; }

                }
                #endregion

                #region AddressDetailWithZipCodeGen2

                /// <summary>
                /// Address type used by every address property in PartA_GEN2For6JSon's nested
                /// classes. PinCode is always emitted, while ZipCode is omitted when empty.
                /// Example: ZipCode "" with PinCode unset gives "PinCode": 0 and no ZipCode key.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {

                    public string AddrDetail { get; set; }

                    public string CityOrTownOrDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Because PinCode is an int, it cannot be left out. 0 is written when no value
                    /// has been set.
                    /// </summary>
                    public int PinCode { get; set; }

                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }

                }

                #endregion

            }
            #endregion



            #region Part A BS

            #region PART A BS
            /// <summary>
            /// Root of the balance sheet. EquityAndLiablities and Assets are dropped when null,
            /// while TotalAssets is always written. The key spelling follows the property,
            /// EquityAndLiablities, not the class name.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public EquityandliablitiesJSon EquityAndLiablities { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public AssetsJSon Assets { get; set; }

                /// <summary>
                /// TotalAssets is stored, not computed from Assets. A caller that changes an asset
                /// line must also update this value, or the written total will not match its parts.
                /// </summary>
                public long TotalAssets { get; set; }

            }
            #endregion

            #region Equityandliablities

            /// <summary>
            /// Four optional sections plus TotEquityAndLiabilities. As with TotalAssets, the total
            /// is whatever the caller assigned.
            /// </summary>
            public class EquityandliablitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ShareHolderFundJSon ShareHolderFund { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ShareAppMoneyAllotJSon ShareAppMoneyAllot { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public NonCurrLiabilitiesJSon NonCurrLiabilities { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public CurrentLiabilitiesJSon CurrentLiabilities { get; set; }

                public long TotEquityAndLiabilities { get; set; }

            }
            #endregion

            #region ShareHolderFund

            /// <summary>
            /// ShareCapital and ResrNSurp may be omitted when null. MoneyRecvdAgainstShares and
            /// TotShareHolderFund always appear, as 0 by default.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ShareCapitalJSon ShareCapital { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ResrNSurpJSon ResrNSurp { get; set; }

                public long MoneyRecvdAgainstShares { get; set; }

                public long TotShareHolderFund { get; set; }

            }
            #endregion

            #region ShareCapital

            /// <summary>
            /// All four amounts are long, so only whole units are held. Unset values write 0, and
            /// TotShareCapital is not derived from the other three.
            /// </summary>
            public class ShareCapitalJSon
            {

                public long Authorised { get; set; }

                public long IssuedSubsPaidUp { get; set; }

                public long SubscribedNotFullyPaid { get; set; }

                public long TotShareCapital { get; set; }

            }
            #endregion

            #region ResrNSurp

            /// <summary>
            /// OtherResrvTotal is stored separately from the OtherResrvDtls list, so the caller
            /// alone keeps them in step. Example: entries of 100 and 250 do not by themselves set
            /// OtherResrvTotal to 350.
            /// </summary>
            public class ResrNSurpJSon
            {
                public long CapResr { get; set; }

                public long CapRedempResr { get; set; }

                public long SecurPremResr { get; set; }

                public long DebunRedResr { get; set; }

                public long RevResr { get; set; }

                public long ShareOptOSAmount { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }

                /// <summary>
                /// Nature is written even when null, and Amount defaults to 0.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }

                public long OtherResrvTotal { get; set; }

                public long PLAccount { get; set; }

                public long TotResrNSurp { get; set; }
            }
            #endregion

            #region ShareAppMoneyAllot

            /// <summary>
            /// PendingLtOneYr, PendingMtOneYr and Total are independent longs. Total is not
            /// computed here.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {

                public long PendingLtOneYr { get; set; }

                public long PendingMtOneYr { get; set; }

                public long Total { get; set; }

            }
            #endregion

            #region Non Current liabilities

            /// <summary>
            /// Mixes three optional sub-objects with two longs that are written on every
            /// serialization.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }

                public long NetDefferedTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }

                public long TotalNonCurrLiabilites { get; set; }

            }
            #endregion

            #region LongTermBorrowings

            /// <summary>
            /// Only BondsDebentures and TermLoans can be dropped. The seven long fields always
            /// appear.
            /// </summary>
            public class LongTermBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans { get; set; }

                public long DeferredPymtLiabilities { get; set; }

                public long DepositsFrmRelatedParties { get; set; }

                public long OtherDeposits { get; set; }

                public long LoansAndAdv { get; set; }

                public long OthersLoanAdv { get; set; }

                public long LongTermMaturities { get; set; }

                public long TotalLTBorrowings { get; set; }

            }
            #endregion

            #region BondsDebentures
            public class BondsDebenturesJSon
            {
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }

                public long Total { get; set; }

            }
            #endregion

            #region TermLoans
            /// <summary>
            /// RupeeLoans has no NullValueHandling attribute, so a null RupeeLoans is written as
            /// null under default settings. This differs from the null-ignored sections around it.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }
                public RupeeLoansJSon RupeeLoans { get; set; }

                public long TotalTermLoans { get; set; }

            }
            #endregion

            #region RupeeLoans

            /// <summary>
            /// Total is stored, not summed. For example, FromBanks 500 and FromOthers 200 leave
            /// Total at 0 until it is set to 700.
            /// </summary>
            public class RupeeLoansJSon
            {

                public long FromBanks { get; set; }

                public long FromOthers { get; set; }

                public long Total { get; set; }

            }
            #endregion

            #region OthLongtermLiablities

            public class OthLongTermLiablitiesJSon
            {

                public long TradePayables { get; set; }

                public long Others { get; set; }

                public long TotalOthLtLiabilities { get; set; }

            }
            #endregion

            #region LongTermProvision


            public class LongTermProvisionsJSon
            {

                public long ProvEmpBenefits { get; set; }

                public long Others { get; set; }

                public long Total { get; set; }

            }
            #endregion

            #region CurrentLiabilities

            /// <summary>
            /// Each of the four sections is null-ignored, while TotCurrLiabilitiesProvision is
            /// always written.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }

                public long TotCurrLiabilitiesProvision { get; set; }
            }
            #endregion

            #region ShortTrmBorrowings

            /// <summary>
            /// LoansRepaybleOnDemand is the only member that can be omitted.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }

                public long DepositsFrmRelatedParties { get; set; }

                public long LoansAndAdv { get; set; }

                public long OthLoansAndAdv { get; set; }

                public long OthDeposits { get; set; }

                public long TotShortTrmBorrowings { get; set; }

            }
            #endregion

            #region LoansRepaybleOnDemand

            public class LoansRepaybleOnDemandJSon
            {

                public long FromBanks { get; set; }

                public long FrmNonBanking { get; set; }

                public long OthFinanceInst { get; set; }

                public long Others { get; set; }

                public long TotLoansRepaybleOnDemand { get; set; }

            }
            #endregion

            #region TradePayables

            /// <summary>
            /// The key TradePayables holds this object under CurrentLiabilities. Under
            /// OthLongTermLiablities, the key of the same name holds a plain long, so the same key
            /// carries different JSON types depending on where it appears.
            /// </summary>
            public class TradePayablesJSon
            {

                public long OSMoreThanOneYr { get; set; }

                public long Others { get; set; }

                public long TotalTradePayables { get; set; }

            }
            #endregion

            #region OthCurrLiabilities

            /// <summary>
            /// All eleven longs, including the total, appear in the output, with 0 for any not set.
            /// The object is therefore never written as {}, even when the caller sets nothing.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {

                public long CurrMatOnLTDebt { get; set; }

                public long CurrMatFinanceOblg { get; set; }

                public long AccrInterestNotDue { get; set; }

                public long AccrInterest { get; set; }

                public long IncRecvdAdvance { get; set; }

                public long UnpaidDividend { get; set; }

                public long AppMonyRecvdAllotSecurities { get; set; }

                public long UnpaidMatDeposits { get; set; }

                public long UnpaidMatureDebenture { get; set; }

                public long OthPayables { get; set; }

                public long TotOthCurrLiabilities { get; set; }

            }
            #endregion

            #region ShortTermProv

            public class ShortTermProvJSon
            {

                public long EmpBenefitProv { get; set; }

                public long ITProvision { get; set; }

                public long ProposedDividend { get; set; }

                public long TaxOnDividend { get; set; }

                public long OthProvision { get; set; }

                public long TotShortTermProvisions { get; set; }

            }
            #endregion

            #region Assets

            /// <summary>
            /// Carries no total of its own; the overall figure sits on
            /// PARTA_BSFor6FrmAY13JSon.TotalAssets. If both NonCurrAssets and CurrentAssets are
            /// null, Assets serializes as {}.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }

            }
            #endregion

            #region NonCurrAssets

            /// <summary>
            /// Four optional sections alongside NetDeferredTaxAssets and TotNonCurrAssets, which
            /// are always written.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }

                public long NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }

                public long TotNonCurrAssets { get; set; }

            }
            #endregion

            #region FixedAsset


            /// <summary>
            /// Tangible and InTangible are optional. CapWrkProg, IntangibleAssetUnDev and
            /// TotFixedAsset are always present.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }

                public long CapWrkProg { get; set; }

                public long IntangibleAssetUnDev { get; set; }

                public long TotFixedAsset { get; set; }

            }
            #endregion

            #region Tangible

            /// <summary>
            /// NetBlock is not derived from the other three fields. Setting GrossBlock to 1000 and
            /// Depreciation to 300 leaves NetBlock at 0 until the caller assigns it.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                public long ImpairmentLosses { get; set; }

                public long NetBlock { get; set; }

            }
            #endregion

            #region InTangible

            /// <summary>
            /// Mirrors TangibleJSon, with Amortization in place of Depreciation, so the key names
            /// differ between the two objects.
            /// </summary>
            public class InTangibleJSon
            {

                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
            #endregion

            #region NonCurrInvstmnts

            /// <summary>
            /// EquityInstruments is the only optional member. InvInProperty and the other longs are
            /// always written.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {

                public long InvInProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }

                public long PreferenceShares { get; set; }

                public long GovtOrTrustSecurities { get; set; }

                public long DebenturesOrBonds { get; set; }

                public long MutualFunds { get; set; }

                public long InvstmntInPrtnrShipFirm { get; set; }

                public long OtherInvstmnts { get; set; }

                public long TotNonCurrInvstmnts { get; set; }
            }
            #endregion

            #region EquityInstruments

            public partial class EquityInstrumentsJSon
            {

                /// <summary>
                /// Listed and unlisted amounts are separate longs, both written as 0 when unset, so
                /// an EquityInstruments object that is present always carries both keys.
                /// </summary>
                public long ListedEquities { get; set; }

                public long UnListedEquities { get; set; }
            }
            #endregion
            #endregion

        }

        #endregion
    }
}
