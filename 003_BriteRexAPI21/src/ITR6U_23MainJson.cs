/*
 * Defines a tree of plain data classes that Newtonsoft.Json writes to and reads from a JSON
 * document, using each C# property name as its JSON key. ITRJSon nests a general-information part
 * (PartA_GEN2For6JSon) and a balance-sheet part rooted at PARTA_BSFor6FrmAY13JSon, whose classes
 * nest object inside object down to plain amounts. No method here transforms data. The only logic
 * is the NullValueHandling.Ignore attributes and the ShouldSerialize methods, which decide during
 * serialization which members are left out. Totals are stored as given, and nothing here checks
 * them against their parts.
 */
namespace BriteRex.API21 {
    using Newtonsoft.Json;
    using System.Collections.Generic;


    public partial class ITR6U_23MainJson {
        
        public partial class ITRJSon {
            
            public partial class PartA_GEN2For6JSon {

                /// <summary>
                /// Because of NullValueHandling.Ignore, a null list leaves the "AuditReportDetails"
                /// key out entirely. An empty list is not null, so it is still written as []. On
                /// reading, a JSON null leaves the property as it was.
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }


                /// <summary>
                /// Unlike its neighbours, HoldingStatus has no Ignore attribute, so a null value
                /// follows the serializer's own NullValueHandling setting. Under Json.NET's default
                /// it is written as "HoldingStatus": null rather than dropped.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }

                /// <summary>
                /// Each list below follows the same rule as AuditReportDetails: null means no key,
                /// and empty means [].
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }

                /// <summary>
                /// The immediate-parent and ultimate-parent entries have identical members but
                /// separate types, so a change to one class does not carry over to the other.
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }

                /// <summary>
                /// The wrapper object gives the JSON shape {"NatOfBus":{"NatureOfBusiness":[...]}}.
                /// A null NatOfBus drops the whole branch.
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }
                public class NatOfBusJson {

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    /// <summary>
                    /// Code has no ShouldSerialize method, so its key is written even when null.
                    /// TradeName1 and Description are dropped when they are null or empty.
                    /// </summary>
                    public class NatureOfBusinessJson {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by the ShouldSerialize-plus-property-name
                        /// convention and skips TradeName1 when it returns false. For example, null
                        /// or "" is omitted, but "  " is not empty and is still written. Renaming
                        /// the property without the method breaks the pairing silently.
                        /// </summary>
                        public bool ShouldSerializeTradeName1() { if (string.IsNullOrEmpty(TradeName1)) {return false;} else {return true;} }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription () { if (string.IsNullOrEmpty(Description)) return false; else return true; }
                    }
                }

                /// <summary>
                /// Holds a single date as a string. No format is parsed or checked here, so
                /// whatever text is set is written unchanged.
                /// </summary>
                public class AuditDetails92EJson {
                    public string DateOfAudit { get; set; }
                }

                /// <summary>
                /// AuditReportFurnishDate, AuditorName, AuditorMemNo, AudFrmPAN and AuditDate carry
                /// no condition and are always emitted. The firm name, registration number and
                /// Aadhaar fields are dropped when null or empty. For example, with AudFrmName = ""
                /// and AudFrmPAN = null, the output has no AudFrmName key but, under default
                /// settings, "AudFrmPAN": null.
                /// </summary>
                public class AuditInfoJSon {
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName () { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }
                    public string AudFrmRegNo { get; set; }
                    public bool ShouldSerializeAudFrmRegNo () { if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true; }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar () { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// AnyOtherSection is the only optional member. The other three strings are written
                /// even when null.
                /// </summary>
                public class AuditDetailsJSon {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    public bool ShouldSerializeAnyOtherSection () { if (string.IsNullOrEmpty(AnyOtherSection)) return false; else return true; }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                }

                /// <summary>
                /// AuditReportActOthers is omitted when null or empty. AuditReportAct,
                /// AuditReportSection, OtherITActFlag and AuditReportDate are always written.
                /// </summary>
                public class AuditReportDetailsJSon {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers () { if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true; }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }

                /// <summary>
                /// Only the nested address is optional, through its Ignore attribute. The type,
                /// name, PAN and date strings are always written.
                /// </summary>
                public class BusOrganisationJSon {
                    public string BusOrgType { get; set; }
                    public string CompName { get; set; }
                    public string BusOrgPAN { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string DateOfBusinessOrg { get; set; }
                }

                /// <summary>
                /// NatOfCompFlg is dropped when empty, and the two lists are dropped when null. An
                /// object with all three unset can therefore serialize as {}.
                /// </summary>
                public class HoldingstatusJson {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg () { if (string.IsNullOrEmpty(NatOfCompFlg)) return false; else return true; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    /// <summary>
                    /// The Ignore attribute on CompDetails lets a holding-company entry serialize
                    /// as {} when no details are set.
                    /// </summary>
                    public class HoldingCompDetailJSon {

                        [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }
                        public class CompDetailsJSon {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN () { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            /// <summary>
                            /// This address has no Ignore attribute, so a null value follows the
                            /// serializer's null setting instead of being dropped.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            /// <summary>
                            /// A double is always present in the output. It is 0 when never set,
                            /// and a value such as 51.5 is written as the JSON number 51.5.
                            /// </summary>
                            public double CompSharePercent { get; set; }
                        }
                    }

                    public class SubsidiaryCompDetailJSon {
                        /// <summary>
                        /// Unlike HoldingCompDetailJSon.CompDetails, this property has no Ignore
                        /// attribute, so a null CompDetails is handled by the serializer's own null
                        /// setting.
                        /// </summary>
                        public Compdetails1JSon CompDetails { get; set; }
                        public class Compdetails1JSon {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN () { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            /// <summary>
                            /// As in the holding-company details, this address has no Ignore
                            /// attribute.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }
                }

                /// <summary>
                /// PersonName and Designation are always written. The PAN, Aadhaar and director
                /// identifier strings are each dropped independently when null or empty.
                /// </summary>
                public class KeyPersonsJSon {
                    public string PersonName { get; set; }
                    public string Designation { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string KeyPerPAN { get; set; }
                    /// <summary>
                    /// ShouldSerializeKeyPerPAN, ShouldSerializeKeyPersnAadhaar and
                    /// ShouldSerializeDirectorIdNo follow the same name convention. Each one must
                    /// keep matching its property name exactly.
                    /// </summary>
                    public bool ShouldSerializeKeyPerPAN () { if (string.IsNullOrEmpty(KeyPerPAN)) return false; else return true; }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar () { if (string.IsNullOrEmpty(KeyPersnAadhaar)) return false; else return true; }
                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo () { if (string.IsNullOrEmpty(DirectorIdNo)) return false; else return true; }
                }

                /// <summary>
                /// PercentageOfShare is a double with no condition, so it is written as 0 when
                /// unset. The PAN and Aadhaar strings disappear when empty.
                /// </summary>
                public class ShareHolderInfoJSon {
                    public string ShareHolderInfoName { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string ShareHolderPAN { get; set; }
                    public bool ShouldSerializeShareHolderPAN () { if (string.IsNullOrEmpty(ShareHolderPAN)) return false; else return true; }
                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar () { if (string.IsNullOrEmpty(ShareHolderAadhaar)) return false; else return true; }
                }

                /// <summary>
                /// Same shape and rules as ShareHolderInfoJSon, but under owner-prefixed key names,
                /// so the two classes produce different JSON keys.
                /// </summary>
                public class OwnershipInfoJSon {
                    public string OwnerName { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string OwnerPAN { get; set; }
                    public bool ShouldSerializeOwnerPAN () { if (string.IsNullOrEmpty(OwnerPAN)) return false; else return true; }
                    public string OwnerAadhaar { get; set; }
                    public bool ShouldSerializeOwnerAadhaar () { if (string.IsNullOrEmpty(OwnerAadhaar)) return false; else return true; }
                }

                /// <summary>
                /// PAN is optional through ShouldSerializePAN. CountryOfResidence and
                /// TaxpayerRegNumber are always written, as null when unset under default settings.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon {
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN () { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// Mirrors FrnCompImmediatePrntCompDtlsJSon member for member, so its JSON keys are
                /// identical.
                /// </summary>
                public class FrnCompUltimatePrntCompDtlsJSon {
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN () { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// Every flag is a plain string with no ShouldSerialize method, so all eight keys
                /// appear in the output even when null. Values are not checked against any set of
                /// allowed codes here.
                /// </summary>
                public class NatureOfCompJSon {
                    public string PubSectCompUs2_36AFlg { get; set; }
                    public string RBICompFlg { get; set; }
                    public string CompLes40PercSharGovRBIFlg { get; set; }
                    public string BankCompUs5Flg { get; set; }
                    public string SchedBankOfRBIActFlg { get; set; }
                    public string CompWithIRDARegisterFlg { get; set; }
                    public string NonBankFIICompFlg { get; set; }
                    public string CompanyUnlistedFlag { get; set; }
                }

                /// <summary>
                /// Shared by every address-bearing class in the general-information part. A change
                /// here alters the JSON of all of them at once.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int, so it is always written and shows 0 when unset. A JSON
                    /// number outside the int range makes reading fail rather than being truncated.
                    /// </summary>
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode is omitted when null or empty. For example, an address with PinCode
                    /// unset and ZipCode = "" serializes "PinCode": 0 and no ZipCode key.
                    /// </summary>
                    public bool ShouldSerializeZipCode () { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                }

            }
            
            /// <summary>
            /// This class is nested directly in ITRJSon, not inside PartA_GEN2For6JSon. Only its
            /// two nested branches are dropped when null.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }
                /// <summary>
                /// AssetsJSon has no grand-total member of its own, so the overall asset figure
                /// lives here. It is a stored long, not computed from Assets, and is written as 0
                /// when unset.
                /// </summary>
                public long TotalAssets { get; set; }
            }

            /// <summary>
            /// The four branches are optional objects. TotEquityAndLiabilities is a separate long
            /// that the class never derives from them.
            /// </summary>
            public class EquityandliablitiesJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ShareHolderFundJSon ShareHolderFund { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ShareAppMoneyAllotJSon ShareAppMoneyAllot { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public NonCurrLiabilitiesJSon NonCurrLiabilities { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public CurrentLiabilitiesJSon CurrentLiabilities { get; set; }
                public long TotEquityAndLiabilities { get; set; }
            }

            /// <summary>
            /// MoneyRecvdAgainstShares and TotShareHolderFund sit beside the nested ShareCapital
            /// and ResrNSurp objects. The total is stored, not summed.
            /// </summary>
            public class ShareHolderFundJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp { get; set; }
                public long MoneyRecvdAgainstShares { get; set; }
                public long TotShareHolderFund { get; set; }
            }

            /// <summary>
            /// All amounts are whole-number longs. TotShareCapital is whatever the caller sets,
            /// even if it differs from the other three fields.
            /// </summary>
            public class ShareCapitalJSon {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                public long TotShareCapital { get; set; }
            }

            /// <summary>
            /// Every reserve amount is a long that is always written. Only the OtherResrvDtls list
            /// can be left out.
            /// </summary>
            public class ResrNSurpJSon {
                public long CapResr { get; set; }
                public long CapRedempResr { get; set; }
                public long SecurPremResr { get; set; }
                public long DebunRedResr { get; set; }
                public long RevResr { get; set; }
                public long ShareOptOSAmount { get; set; }

                /// <summary>
                /// A null list drops the key, while an empty list writes []. Either way,
                /// OtherResrvTotal is still written separately.
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                public class OtherResrvDtlsJson {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// This total is not calculated from OtherResrvDtls. For example, entries of 100
                /// and 250 leave it at 0 unless the caller sets 350.
                /// </summary>
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }
            }

            /// <summary>
            /// PendingLtOneYr, PendingMtOneYr and Total are independent longs, and Total is not
            /// derived from the other two.
            /// </summary>
            public class ShareAppMoneyAllotJSon {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// NetDefferedTaxLiability and TotalNonCurrLiabilites are plain longs between three
            /// optional nested objects. The total is set by the caller.
            /// </summary>
            public class NonCurrLiabilitiesJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
                public long NetDefferedTaxLiability { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }
                public long TotalNonCurrLiabilites { get; set; }
            }

            /// <summary>
            /// BondsDebentures and TermLoans drop when null. The seven amounts, including
            /// TotalLTBorrowings, are always written.
            /// </summary>
            public class LongTermBorrowingsJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans { get; set; }
                public long DeferredPymtLiabilities { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long OtherDeposits { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthersLoanAdv { get; set; }
                public long LongTermMaturities { get; set; }
                public long TotalLTBorrowings { get; set; }
            }

            /// <summary>
            /// The same Total-beside-parts pattern used throughout: each value is stored
            /// independently.
            /// </summary>
            public class BondsDebenturesJSon {
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }

            public class TermLoansJSon {
                public long ForeignCurrency { get; set; }
                /// <summary>
                /// RupeeLoans has no Ignore attribute, unlike the other nested objects in this
                /// part, so a null value follows the serializer's null setting.
                /// </summary>
                public RupeeLoansJSon RupeeLoans { get; set; }

                public long TotalTermLoans { get; set; }
            }

            /// <summary>
            /// FromBanks, FromOthers and Total are three stored longs, with no arithmetic between
            /// them.
            /// </summary>
            public class RupeeLoansJSon {
                public long FromBanks { get; set; }
                public long FromOthers { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// TotalOthLtLiabilities is set by the caller alongside TradePayables and Others.
            /// </summary>
            public class OthLongTermLiablitiesJSon {
                public long TradePayables { get; set; }
                public long Others { get; set; }
                public long TotalOthLtLiabilities { get; set; }
            }

            /// <summary>
            /// The key name Total here matches the Total keys in several sibling classes. It is
            /// only unambiguous because of the enclosing object.
            /// </summary>
            public class LongTermProvisionsJSon {
                public long ProvEmpBenefits { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// All four sub-sections are optional objects. TotCurrLiabilitiesProvision is always
            /// written.
            /// </summary>
            public class CurrentLiabilitiesJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }
                public long TotCurrLiabilitiesProvision { get; set; }
            }

            /// <summary>
            /// LoansRepaybleOnDemand is the only optional member. TotShortTrmBorrowings is stored
            /// independently of the other amounts.
            /// </summary>
            public class ShortTrmBorrowingsJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthLoansAndAdv { get; set; }
                public long OthDeposits { get; set; }
                public long TotShortTrmBorrowings { get; set; }
            }

            /// <summary>
            /// Five longs, including TotLoansRepaybleOnDemand, are written as given, 0 when unset.
            /// </summary>
            public class LoansRepaybleOnDemandJSon {
                public long FromBanks { get; set; }
                public long FrmNonBanking { get; set; }
                public long OthFinanceInst { get; set; }
                public long Others { get; set; }
                public long TotLoansRepaybleOnDemand { get; set; }
            }

            /// <summary>
            /// OSMoreThanOneYr, Others and TotalTradePayables are plain stored amounts.
            /// </summary>
            public class TradePayablesJSon {
                public long OSMoreThanOneYr { get; set; }
                public long Others { get; set; }
                public long TotalTradePayables { get; set; }
            }

            /// <summary>
            /// Ten component amounts and TotOthCurrLiabilities are all longs, so each one appears
            /// in the output even when zero.
            /// </summary>
            public class OthCurrLiabilitiesJSon {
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

            /// <summary>
            /// TotShortTermProvisions is kept beside the five provision amounts, and nothing here
            /// recomputes it.
            /// </summary>
            public class ShortTermProvJSon {
                public long EmpBenefitProv { get; set; }
                public long ITProvision { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long OthProvision { get; set; }
                public long TotShortTermProvisions { get; set; }
            }

            /// <summary>
            /// Contains only the two optional branches. The matching grand total is
            /// PARTA_BSFor6FrmAY13JSon.TotalAssets.
            /// </summary>
            public class AssetsJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }

            /// <summary>
            /// FixedAsset, NonCurrInvstmnts, LongTrmLoanAdv and OthNonCurrAssets drop when null.
            /// NetDeferredTaxAssets and TotNonCurrAssets are always written.
            /// </summary>
            public class NonCurrAssetsJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                public long NetDeferredTaxAssets { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                public long TotNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Tangible and InTangible are optional objects. CapWrkProg, IntangibleAssetUnDev and
            /// TotFixedAsset are stored longs.
            /// </summary>
            public class FixedAssetJSon {

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }

                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public long CapWrkProg { get; set; }
                public long IntangibleAssetUnDev { get; set; }
                public long TotFixedAsset { get; set; }
            }

            public partial class TangibleJSon {
                /// <summary>
                /// GrossBlock, Depreciation, ImpairmentLosses and NetBlock are independent
                /// properties. NetBlock is whatever value is assigned, not a result computed from
                /// the other three.
                /// </summary>
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
        }
    }
}
