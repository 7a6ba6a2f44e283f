/*
 * Holds a tree of plain data classes that Newtonsoft.Json writes to JSON and reads back. One
 * branch holds descriptive records: audit, organisation, holding and subsidiary companies, key
 * persons, shareholders, owners, parent companies and company-nature flags. The other branch holds
 * a balance sheet of equity, liabilities and assets. The only logic is of two kinds. The
 * ShouldSerialize methods are called by Json.NET, by naming convention, before it writes the
 * matching property. The NullValueHandling.Ignore attributes drop null nested objects and lists.
 * Numeric fields are value types, so under default settings they are written as zero even when
 * never set. Totals are stored as assigned; nothing here computes them or checks them against
 * their parts.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartA_GEN2For6JSon
            {

                public partial class AuditInfoJSon
                {
                    /// <summary>
                    /// This function is used to determine whether to include AudFrmRegNo or not
                    /// </summary>
                    public bool ShouldSerializeAudFrmRegNo()
                    {
                        // Json.NET calls this before writing AudFrmRegNo. IsNullOrEmpty makes both
                        // null and an empty string return false, so the key is left out of the
                        // output. A value of one space still passes and is written. The method has
                        // no effect when JSON is read back; a missing key just leaves the property
                        // null.
                        if (string.IsNullOrEmpty((AudFrmRegNo))) 
                        return false; else return true;
                    }
                    /// <summary>
                    /// No ShouldSerialize method covers this string, so a null value is not
                    /// dropped. Under default serializer settings it is written as a JSON null,
                    /// unlike the optional fields either side of it.
                    /// </summary>
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar{ get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include AudFrmAadhaar or not
                    /// </summary>
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        // Same test as the method above. Null or empty omits AudFrmAadhaar; any
                        // other text, including whitespace, is written exactly as given. No format
                        // or length check is made.
                        if (string.IsNullOrEmpty((AudFrmAadhaar)))
                            return false; else return true;
                    }
                    /// <summary>
                    /// Kept as plain text. Nothing here parses or validates the date, so whatever
                    /// string is assigned is written verbatim.
                    /// </summary>
                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// Record for one audit. Only AnyOtherSection can vanish from the output; the other
                /// three strings are written even when null under default settings.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include AnyOtherSection or not
                    /// </summary>
                    public bool ShouldSerializeAnyOtherSection()
                    {
                        // Example: AnyOtherSection = "X" gives true and the key is written. Null
                        // or an empty string gives false and the key is absent.
                        if (string.IsNullOrEmpty((AnyOtherSection)))
                            return false; else return true;
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                }

                /// <summary>
                /// Of the four strings here, only AuditReportActOthers is conditional. The rest,
                /// including OtherITActFlag, are written whether or not they hold a value.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include AuditReportActOthers or not
                    /// </summary>
                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        // Returns false for null or empty, which removes AuditReportActOthers from
                        // the JSON; any non-empty text keeps it.
                        if (string.IsNullOrEmpty((AuditReportActOthers)))
                            return false; else return true;
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }

                }

                /// <summary>
                /// Business organisation record. Its one nested object, the address, is dropped
                /// when null, while the four strings are always emitted under default settings.
                /// </summary>
                public class BusOrganisationJSon
                {
                    public string BusOrgType { get; set; }
                    public string CompName { get; set; }
                    public string BusOrgPAN { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore on this property leaves a null address out entirely
                    /// instead of writing null. When the address is set, its own
                    /// ShouldSerializeZipCode still decides whether ZipCode appears inside it.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string DateOfBusinessOrg { get; set; }
                }

                /// <summary>
                /// Groups a flag with two optional lists of related companies. Each list element
                /// wraps its company data in a CompDetails object.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is not null and is written as [].
                    /// Leave the property null if the key should not appear at all.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    /// <summary>
                    /// Wrapper holding one company entry. The extra level means the JSON has a
                    /// CompDetails object inside each list item.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {
                        /// <summary>
                        /// Dropped when null, so a list item with no details serializes as an empty
                        /// object {}.
                        /// </summary>
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }

                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            /// <summary>
                            /// This function is used to determine whether to include CompPAN or not
                            /// </summary>
                            public bool ShouldSerializeCompPAN()
                            {
                                // Null or empty CompPAN returns false and the key is omitted; any
                                // other value, valid or not, is written unchanged.
                                if (string.IsNullOrEmpty((CompPAN)))
                                    return false; else return true;
                            }
                            /// <summary>
                            /// This address has no NullValueHandling attribute. A null value
                            /// therefore follows the serializer's settings, which by default write
                            /// "AddressDetailWithZipCode": null.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            /// <summary>
                            /// A double, so a share such as 51.5 keeps its fraction. It has no
                            /// range check here, and under default settings it is written even when
                            /// left at zero.
                            /// </summary>
                            public double CompSharePercent { get; set; }

                        }

                    }

                    /// <summary>
                    /// Same shape as the holding entry but built from its own nested types.
                    /// CompDetails here carries no NullValueHandling attribute, so a null value is
                    /// written as null under default settings rather than omitted.
                    /// </summary>
                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }

                        /// <summary>
                        /// Mirrors CompDetailsJSon field for field as a separate type. A change to
                        /// one class is not reflected in the other, so both must be edited to keep
                        /// holding and subsidiary output alike.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            /// <summary>
                            /// This function is used to determine whether to include CompPAN or not
                            /// </summary>
                            public bool ShouldSerializeCompPAN()
                            {
                                // Same rule as the holding-company check: null or empty CompPAN is
                                // left out, anything else is written.
                                if (string.IsNullOrEmpty((CompPAN)))
                                    return false; else return true;
                            }
                            /// <summary>
                            /// No attribute here either, so a null address is emitted as null under
                            /// default serializer settings.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }

                }

                /// <summary>
                /// Three identifiers, each with its own ShouldSerialize check, so any subset of
                /// them can appear. Example: KeyPerPAN = "A", KeyPersnAadhaar empty and
                /// DirectorIdNo null write only KeyPerPAN of the three. PersonName and Designation
                /// are written regardless.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }
                    public string Designation { get; set; }
                    /// <summary>
                    /// A null address is omitted from the person's JSON object instead of being
                    /// written as null.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string KeyPerPAN { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include KeyPerPAN or not
                    /// </summary>
                    public bool ShouldSerializeKeyPerPAN()
                    {
                        if (string.IsNullOrEmpty((KeyPerPAN)))
                            return false; else return true;
                    }
                    public string KeyPersnAadhaar { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include KeyPersnAadhaar or not
                    /// </summary>
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        // Drops KeyPersnAadhaar when it is null or empty; whitespace-only text
                        // still counts as a value and is written.
                        if (string.IsNullOrEmpty((KeyPersnAadhaar)))
                            return false; else return true;
                    }
                    public string DirectorIdNo { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include DirectorIdNo or not
                    /// </summary>
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        // Drops DirectorIdNo when it is null or empty, independently of the two
                        // checks above.
                        if (string.IsNullOrEmpty((DirectorIdNo)))
                            return false; else return true;
                    }
                }

                /// <summary>
                /// One shareholder entry. The address is dropped when null, and the two identifiers
                /// are dropped when null or empty. Name and percentage are always written under
                /// default settings.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// A double with no range check. Nothing here ensures that the percentages of
                    /// several shareholders add up to any figure.
                    /// </summary>
                    public double PercentageOfShare { get; set; }
                    public string ShareHolderPAN { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include ShareHolderPAN or not
                    /// </summary>
                    public bool ShouldSerializeShareHolderPAN()
                    {
                        // Omits ShareHolderPAN for null or empty input; every other value passes
                        // through unchanged.
                        if (string.IsNullOrEmpty((ShareHolderPAN)))
                            return false; else return true;
                    }
                    public string ShareHolderAadhaar { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include ShareHolderAadhaar or not
                    /// </summary>
                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        // Omits ShareHolderAadhaar for null or empty input, independently of
                        // ShareHolderPAN.
                        if (string.IsNullOrEmpty((ShareHolderAadhaar)))
                            return false; else return true;
                    }

                }

                /// <summary>
                /// Same layout as the shareholder entry but a separate type with different property
                /// names. Its JSON keys are OwnerName, OwnerPAN and so on, not the ShareHolder
                /// names.
                /// </summary>
                public class OwnershipInfoJSon
                {
                    public string OwnerName { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string OwnerPAN { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include OwnerPAN or not
                    /// </summary>
                    public bool ShouldSerializeOwnerPAN()
                    {
                        // Null or empty OwnerPAN gives false and removes the key from the owner's
                        // JSON object.
                        if (string.IsNullOrEmpty((OwnerPAN)))
                            return false; else return true;
                    }
                    public string OwnerAadhaar { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include OwnerAadhaar or not
                    /// </summary>
                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        // Null or empty OwnerAadhaar gives false and removes the key; the two
                        // owner checks do not depend on each other.
                        if (string.IsNullOrEmpty((OwnerAadhaar)))
                            return false; else return true;
                    }
                }

                /// <summary>
                /// Immediate parent company details. There are no ShouldSerialize methods here, so
                /// PAN and TaxpayerRegNumber are written even when null under default settings;
                /// only a null address is dropped.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// Same fields as the immediate-parent record. Only a null address is omitted from
                /// the output.
                /// </summary>
                public class FrnCompUltimatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Declared as long, so it is written as a JSON number and appears as 0 when
                    /// unset. The same-named field in the immediate-parent record is a string and
                    /// is written quoted.
                    /// </summary>
                    public long CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// A set of string flags with no defaults and no conditional serialization. Each
                /// flag is written as assigned, and a flag never set appears as null under default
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

                /// <summary>
                /// Address type shared by every record above that has an AddressDetailWithZipCode
                /// property. A change here alters all of their JSON.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// An int, so it is always present in the output and reads 0 when never set. No
                    /// digit count or range is checked.
                    /// </summary>
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// This function is used to determine whether to include ZipCode or not
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        // Example: ZipCode = null or an empty string returns false and the key is
                        // left out; ZipCode = "12345" returns true and is written. PinCode is not
                        // affected by this check.
                        if (string.IsNullOrEmpty((ZipCode)))
                            return false; else return true;
                    }
                }
            }
            /// <summary>
            /// Root of the balance-sheet branch. Either half can be null and is then omitted, while
            /// TotalAssets is a plain long that is written regardless and is not derived from
            /// Assets.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }
                public long TotalAssets { get; set; }
            }

            /// <summary>
            /// Groups the four liability and equity sections. Each section is omitted when null.
            /// The grand total is a separate stored value that nothing here sums from the sections.
            /// </summary>
            public class EquityandliablitiesJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShareHolderFundJSon ShareHolderFund { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShareAppMoneyAllotJSon ShareAppMoneyAllot { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NonCurrLiabilitiesJSon NonCurrLiabilities { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CurrentLiabilitiesJSon CurrentLiabilities { get; set; }
                /// <summary>
                /// Stored as assigned. No code here compares it with TotalAssets on the parent, so
                /// any balancing must happen before serialization.
                /// </summary>
                public long TotEquityAndLiabilities { get; set; }
            }

            /// <summary>
            /// Shareholder fund section: two optional sub-objects plus two amounts that are always
            /// written.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp { get; set; }
                public long MoneyRecvdAgainstShares { get; set; }
                /// <summary>
                /// Not computed from ShareCapital, ResrNSurp and MoneyRecvdAgainstShares; it holds
                /// whatever the caller set, or 0.
                /// </summary>
                public long TotShareHolderFund { get; set; }
            }

            /// <summary>
            /// Four amounts with no relation enforced between them. Example: IssuedSubsPaidUp =
            /// 1000 and SubscribedNotFullyPaid = 200 leave TotShareCapital at 0 unless it is
            /// assigned separately.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                public long TotShareCapital { get; set; }
            }

            /// <summary>
            /// Reserves section. Its fixed reserve amounts are always written, while the list of
            /// other reserves is optional. OtherResrvTotal and TotResrNSurp are plain stored
            /// numbers.
            /// </summary>
            public class ResrNSurpJSon
            {
                public long CapResr { get; set; }
                public long CapRedempResr { get; set; }
                public long SecurPremResr { get; set; }
                public long DebunRedResr { get; set; }
                public long RevResr { get; set; }
                public long ShareOptOSAmount { get; set; }
                /// <summary>
                /// A null list is omitted and an empty list is written as []. Example: two entries
                /// of 500 and 300 do not change OtherResrvTotal, which keeps whatever was assigned.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }

                /// <summary>
                /// One free-form reserve row: a text label and a whole-number amount, both always
                /// written.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Three amounts; Total is not derived from the two pending values.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Non-current liabilities. Three optional sub-objects are dropped when null, while
            /// NetDefferedTaxLiability and the total are always written.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
                public long NetDefferedTaxLiability { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }
                public long TotalNonCurrLiabilites { get; set; }
            }

            /// <summary>
            /// Long-term borrowings. The bonds and term-loan groups are optional objects, and the
            /// remaining amounts are flat longs. TotalLTBorrowings is stored, not summed.
            /// </summary>
            public class LongTermBorrowingsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans { get; set; }
                public long DeferredPymtLiabilities { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long OtherDeposits { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthersLoanAdv { get; set; }
                public long LongTermMaturities { get; set; }
                public long TotalLTBorrowings { get; set; }
            }

            public class BondsDebenturesJSon
            {
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Term loans split into a foreign-currency amount and a nested rupee breakdown.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }
                /// <summary>
                /// Unlike most nested objects here, it carries no NullValueHandling attribute. A
                /// null value is therefore written as null under default settings, not omitted.
                /// </summary>
                public RupeeLoansJSon RupeeLoans { get; set; }
                public long TotalTermLoans { get; set; }
            }

            /// <summary>
            /// Three amounts where Total is whatever the caller assigns; FromBanks and FromOthers
            /// are not added here.
            /// </summary>
            public class RupeeLoansJSon
            {
                public long FromBanks { get; set; }
                public long FromOthers { get; set; }
                public long Total { get; set; }
            }

            public class OthLongTermLiablitiesJSon
            {
                public long TradePayables { get; set; }
                public long Others { get; set; }
                public long TotalOthLtLiabilities { get; set; }
            }

            public class LongTermProvisionsJSon
            {
                public long ProvEmpBenefits { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Current liabilities. Each of the four sub-sections is dropped when null, and the
            /// combined total is always written.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }
                /// <summary>
                /// Stored as set. It is not recomputed from the four sub-sections when they change.
                /// </summary>
                public long TotCurrLiabilitiesProvision { get; set; }
            }

            /// <summary>
            /// Short-term borrowings. Only the repayable-on-demand group is optional; the four flat
            /// amounts and the total are always emitted.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthLoansAndAdv { get; set; }
                public long OthDeposits { get; set; }
                public long TotShortTrmBorrowings { get; set; }
            }

            /// <summary>
            /// Breakdown of loans repayable on demand. TotLoansRepaybleOnDemand is not computed
            /// from the four sources.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks { get; set; }
                public long FrmNonBanking { get; set; }
                public long OthFinanceInst { get; set; }
                public long Others { get; set; }
                public long TotLoansRepaybleOnDemand { get; set; }
            }

            /// <summary>
            /// Trade payables, with the total stored independently of its two parts.
            /// </summary>
            public class TradePayablesJSon
            {
                public long OSMoreThanOneYr { get; set; }
                public long Others { get; set; }
                public long TotalTradePayables { get; set; }
            }

            /// <summary>
            /// Ten separate other-current-liability amounts and a stored total. All eleven are
            /// longs and appear in the JSON even when zero.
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

            /// <summary>
            /// Short-term provisions. TotShortTermProvisions is a plain value, not the sum of the
            /// five provisions above it.
            /// </summary>
            public class ShortTermProvJSon
            {
                public long EmpBenefitProv { get; set; }
                public long ITProvision { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long OthProvision { get; set; }
                public long TotShortTermProvisions { get; set; }
            }

            /// <summary>
            /// Asset half of the balance sheet. It has no total of its own, since the overall
            /// figure lives on the parent as TotalAssets. Either group is omitted when null.
            /// </summary>
            public class AssetsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }

            /// <summary>
            /// Non-current assets. Four optional groups are dropped when null, and the deferred-tax
            /// amount and the total are always written.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                /// <summary>
                /// The blank line between this attribute and the property does not detach it. The
                /// attribute still applies to FixedAsset, so a null value is omitted.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public FixedAssetJSon FixedAsset { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                public long NetDeferredTaxAssets { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                public long TotNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Fixed assets. The tangible and intangible groups are optional, and the other three
            /// amounts are always written; TotFixedAsset is stored as assigned.
            /// </summary>
            public class FixedAssetJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public long CapWrkProg { get; set; }
                public long IntangibleAssetUnDev { get; set; }
                public long TotFixedAsset { get; set; }
            }

            /// <summary>
            /// Four amounts. NetBlock is kept exactly as set, and no code here relates it to
            /// GrossBlock, Depreciation or ImpairmentLosses.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Same layout as the tangible group, with Amortization in place of Depreciation.
            /// NetBlock is again stored, not derived.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Non-current investments. Only the equity-instrument group is optional; the other
            /// seven amounts and the total are always emitted.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {
                public long InvInProperty { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
                public long MutualFunds { get; set; }
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                public long TotNonCurrInvstmnts { get; set; }
            }

            /// <summary>
            /// Listed and unlisted amounts. Total is not summed from them.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Long-term loans and advances. The optional details object holds a second breakdown
            /// that nothing here reconciles with the four amounts or with TotLTLoanAdv.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public long CapitalAdv { get; set; }
                public long SecurityDeposits { get; set; }
                public long LoanAdvRelatedParties { get; set; }
                public long OthLoanAdv { get; set; }
                public long TotLTLoanAdv { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// Three amounts that are written whenever the details object itself is non-null.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// Other non-current assets. The receivables group is dropped when null; Others, Total
            /// and NonCurrAssetUs2_22 are always written.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
                public long NonCurrAssetUs2_22 { get; set; }
            }

            /// <summary>
            /// Three receivable amounts plus TotOthNonCurrAssets, which is stored as assigned and
            /// is not added up from them.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }
                public long Unsecured { get; set; }
                public long Doubtful { get; set; }
                public long TotOthNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Current assets. Five optional groups are dropped when null, while OtherCurrAssets
            /// and TotCurrAssets are always written and are not derived from the groups.
            /// </summary>
            public class CurrentAssetsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CurrInvstmntsJSon CurrInvstmnts { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public InventoriesJSon Inventories { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradeReceivablesJSon TradeReceivables { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CashNCashEquivalentsJSon CashNCashEquivalents { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }
                public long OtherCurrAssets { get; set; }
                public long TotCurrAssets { get; set; }
            }

            public partial class CurrInvstmntsJSon
            {
                /// <summary>
                /// Typed as Equityinstruments1JSon rather than the EquityInstrumentsJSon used for
                /// non-current investments. Both still produce the JSON key EquityInstruments, and
                /// this one is omitted when null.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                /// <summary>
                /// These four amounts have no conditional logic, so each is written under default
                /// settings even when left at zero.
                /// </summary>
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
                public long MutualFunds { get; set; }
            }
        }
    }
}
