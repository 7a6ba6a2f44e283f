/*
 * Describes the nested JSON shape of a Form 3CB document for Newtonsoft.Json, so that an object
 * graph rooted at FORM3CBMainJson serializes to {"FORM3CB": {"F3CB": {...}}} and the same text
 * deserializes back into it. The classes only hold data. F3CBJson carries header blocks (creation
 * info, form details, declaration) and then the report sections, most of which reuse row and
 * detail types nested in Form3CDJson. Whether a member is written is decided in one of three ways:
 * members marked NullValueHandling.Ignore drop only null, public ShouldSerialize<Name> methods
 * drop null or empty strings or zero integers, and plain members are written unless the
 * serializer's own settings say otherwise. The ShouldSerialize methods play no part when reading,
 * where a missing key leaves the member at null or zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Outermost object of the document. It adds one wrapping level, so callers serialize or
    /// deserialize this type rather than F3CBJson directly.
    /// </summary>
    public class FORM3CBMainJson
    {
        /// <summary>
        /// No JsonProperty name is given here or on any other member, so the C# property name is
        /// the JSON key as written, under the default contract resolver. Renaming a property
        /// therefore changes the key that is read and written.
        /// </summary>
        public FORM3CBJson FORM3CB { get; set; }
        /// <summary>
        /// Middle wrapper whose only member is F3CB. Serializing an instance with F3CB set to null
        /// yields {"F3CB": null} unless the serializer settings drop nulls.
        /// </summary>
        public class FORM3CBJson
        {
            /// <summary>
            /// Holds the whole form body. Without it the wrapper carries nothing but a null.
            /// </summary>
            public F3CBJson F3CB { get; set; }

            /// <summary>
            /// Form body. The first three header blocks and PartA carry no attribute, so they are
            /// always present as keys. Every section from Form3cdChangeInPartners onward ignores
            /// null, so leaving a section unset removes its key from the output.
            /// </summary>
            public class F3CBJson
            {
                /// <summary>
                /// CreationInfo, Form_Details and Declaration have no NullValueHandling attribute,
                /// so an unset header is written as "CreationInfo": null instead of being left out.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                public Form_DetailsJson Form_Details { get; set; }
                public DeclarationJson Declaration { get; set; }

                /// <summary>
                /// PartA is typed from Form3CDJson, not from a class in this file, so its keys
                /// follow that type's members. Like the headers above, it is written even when
                /// null.
                /// </summary>
                public Form3CDJson.PartAJson PartA { get; set; }

                /// <summary>
                /// From here on, NullValueHandling.Ignore omits a section only when the reference
                /// is null. An empty list is not null, so new List&lt;...&gt;() still produces
                /// "Form3cdChangeInPartners": [] in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChangeInPartnersJson> Form3cdChangeInPartners { get; set; }
                /// <summary>
                /// A single object rather than a list, so this section appears as one JSON object,
                /// not an array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFirmAopDetailNewJson Form3cdFirmAopDetailNew { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.F3cdFirmAopDtlNatOfBusinessJson F3cdFirmAopDtlNatOfBusiness { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.F3cdFirmAopDtlChangeInNatureJson F3cdFirmAopDtlChangeInNature { get; set; }

                /// <summary>
                /// Books of account and their addresses are held in two separate lists with their
                /// own row types. Nothing in this class links a row in one list to a row in the
                /// other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBooksOfAccLstJson> Form3cdBooksOfAccLst { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBooksOfAccLstAddressJson> Form3cdBooksOfAccLstAddress { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsPresumJson> Form3cdProfGainsPresum { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChngMethAccValJson> Form3cdChngMethAccVal { get; set; }

                /// <summary>
                /// A single detail object sits beside the Form3cdChngMethAccVal row list and the
                /// Form3cdChngMethAccValChange object. Each of the three is omitted independently
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChngMethAccDtlJson Form3cdChngMethAccDtl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChngMethAccValChangeJson Form3cdChngMethAccValChange { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDisclValPKJson> Form3cdDisclValPK { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDisclValJson> Form3cdDisclVal { get; set; }

                /// <summary>
                /// Form3cdDisclValPK, Form3cdDisclVal and MethodValCS are separate keys, and any
                /// one of them can be present while the others are absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.MethodValCSJson MethodValCS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdCapAsstSitJson> Form3cdCapAsstSit { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtNotCreditJson> Form3cdAmtNotCredit { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDrawbackRefundetcJson> Form3cdDrawbackRefundetc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdLandBuildPropertyJson> Form3cdLandBuildProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDeprAllwJson> Form3cdDeprAllw { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDebitPlTotAllwJson> Form3cdDebitPlTotAllw { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdEmpBonusCommJson> Form3cdEmpBonusComm { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdEmpPfSuperannJson> Form3cdEmpPfSuperann { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdEmpPfSuperannInfoJson Form3cdEmpPfSuperannInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDebPLExpnditureJson> Form3cdDebPLExpnditure { get; set; }

                /// <summary>
                /// From here the 40A amounts come in pairs: an Info object, each pair with its own
                /// Info type, and a row list. A null Info drops only the Info key, and the paired
                /// list is still written if it is set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40AInfoJson Form3cdAmtInadm40AInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A1InfoJson Form3cdAmtInadm40A1Info { get; set; }

                /// <summary>
                /// Form3cdAmtInadm40A1 through Form3cdAmtInadm40A6 all use Form3cdAmtInadm40AJson
                /// rows, the same row type as Form3cdAmtInadm40A. A row object can be placed in any
                /// of these lists without conversion, and only the key it appears under differs.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A1 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A2InfoJson Form3cdAmtInadm40A2Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A3InfoJson Form3cdAmtInadm40A3Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A4InfoJson Form3cdAmtInadm40A4Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A4 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A5InfoJson Form3cdAmtInadm40A5Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A5 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A6InfoJson Form3cdAmtInadm40A6Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A6 { get; set; }

                /// <summary>
                /// Bare number lists, serialized as plain JSON integer arrays such as [1500,
                /// 20000]. They use long, not int, so values above 2,147,483,647 still fit.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiia { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiib { get; set; }

                /// <summary>
                /// Unlike the neighbouring sub-clause lists of long, sub-clause iii holds
                /// structured rows of its own type.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40ASubClauseiiiJson> Form3cdAmtInadm40ASubClauseiii { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiv { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClausev { get; set; }

                /// <summary>
                /// Debit rows for the 40A amounts have their own row type, separate from the
                /// Form3cdAmtInadm40AJson rows above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AAmtDebitJson> Form3cdAmtInadm40AAmtDebit { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncomeUnderSec40A_3Json> Form3cdIncomeUnderSec40A_3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.ExpendSec40A_3Json> ExpendSec40A_3 { get; set; }

                /// <summary>
                /// Form3cdExpOth is a row list, while Form3cdExpOthPK is a single object. Both
                /// ignore null separately.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdExpOthJson> Form3cdExpOth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdExpOthPKJson Form3cdExpOthPK { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdInadmJson> Form3cdInadm { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdPymtSec40a2bDetailJson> Form3cdPymtSec40a2bDetail { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsTaxJson> Form3cdProfGainsTax { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsTaxSec41Json> Form3cdProfGainsTaxSec41 { get; set; }

                /// <summary>
                /// The 43B data repeats the pairing used for 40A. Form3cdUnpaidStrySec43b, 43b1,
                /// 43b2 and 43b3 share one row type, and each list has its own Info type alongside
                /// it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43bInfoJson Form3cdUnpaidStrySec43bInfo { get; set; }

                /// <summary>
                /// Shares Form3cdUnpaidStrySec43bJson rows with the unsuffixed list. Only the key
                /// names the rows are written under tell the lists apart.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b1 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b1InfoJson Form3cdUnpaidStrySec43b1Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b2InfoJson Form3cdUnpaidStrySec43b2Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b3InfoJson Form3cdUnpaidStrySec43b3Info { get; set; }

                /// <summary>
                /// The only plain string among the sections. NullValueHandling.Ignore drops it when
                /// null, but an empty string is still written as "Form3cdTaxPassedThrPl": "",
                /// unlike the ShouldSerialize-guarded strings further down.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form3cdTaxPassedThrPl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdPlJson> Form3cdPl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdModvatJson> Form3cdModvat { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncExpPriorPlAccJson> Form3cdIncExpPriorPlAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec562viiaJson> Form3cdSec562viia { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec562viibJson> Form3cdSec562viib { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec29IncOtherSourcesAbJson> Form3cdSec29IncOtherSourcesAb { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec29IncOtherSourcesBbJson> Form3cdSec29IncOtherSourcesBb { get; set; }

                /// <summary>
                /// Each section from here to OtherInformation1 follows the same rule: a list or
                /// object that is left null has no key in the output, and reading JSON without the
                /// key leaves it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec69dJson> Form3cdSec69d { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec92CEJson> Form3cdSec92CE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncurredExpenditureJson> Form3cdIncurredExpenditure { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdImpermissibleSec96Json> Form3cdImpermissibleSec96 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtSec269ssDetailJson> Form3cdAmtSec269ssDetail { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269SSDtlsJson> Form3cdSec269SSDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31baJson> Form3cdSec269ST31ba { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bbJson> Form3cdSec269ST31bb { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bcJson> Form3cdSec269ST31bc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bdJson> Form3cdSec269ST31bd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtSec269tDetailJson> Form3cdAmtSec269tDetail { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269TDtlsJson> Form3cdSec269TDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269TNewDtlsJson> Form3cdSec269TNewDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBflDaJson> Form3cdBflDa { get; set; }

                /// <summary>
                /// The three section-73 entries are single objects, not lists. Each is written as a
                /// JSON object when set and left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpecloss73Json Form3cdSpecloss73 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpec73AJson Form3cdSpec73A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpecdeemdBus73Json Form3cdSpecdeemdBus73 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChapVIaChapIIIJson> Form3cdChapVIaChapIII { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChapXVIIInfoJson Form3cdChapXVIIInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChapXVIIJson> Form3cdChapXVII { get; set; }

                /// <summary>
                /// Form3cdTaxDedCollect and Form3cdSec2011A206C7 each pair a row list with a single
                /// Info object, in the same way as the 40A and 43B groups.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdTaxDedCollectJson> Form3cdTaxDedCollect { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdTaxDedCollectInfoJson Form3cdTaxDedCollectInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec2011A206C7Json> Form3cdSec2011A206C7 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSec2011A206C7InfoJson Form3cdSec2011A206C7Info { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdTradeRawProdDetJson> Form3cdTradeRawProdDet { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDistribtedProf115OJson> Form3cdDistribtedProf115O { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdNatureOfDividendJson> Form3cdNatureOfDividend { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cd36BRecievedAmtJson> Form3cd36BRecievedAmt { get; set; }

                /// <summary>
                /// CostAudit, AuditExcise and AuditSec72 are single objects typed from Form3CDJson.
                /// They are omitted only when the reference itself is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.CostAuditJson CostAudit { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.AuditExciseJson AuditExcise { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.AuditSec72Json AuditSec72 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdRefundDmdPrevYrJson> Form3cdRefundDmdPrevYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdFurnishStatemntJson> Form3cdFurnishStatemnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFurnishAltReportSec286Json Form3cdFurnishAltReportSec286 { get; set; }

                /// <summary>
                /// Form3cdBreakUpGST is a row list, while Form3cdAccountingRatioCalculations and
                /// Form3cdFlags below are single objects.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBreakUpGSTJson> Form3cdBreakUpGST { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAccountingRatioCalculationsJson Form3cdAccountingRatioCalculations { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFlagsJson Form3cdFlags { get; set; }

                /// <summary>
                /// Typed with the local OtherInformation1Json class, not a Form3CDJson type. Its
                /// name and address keys therefore follow the ShouldSerialize rules defined further
                /// down this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherInformation1Json OtherInformation1 { get; set; }
                /// <summary>
                /// No attribute and no ShouldSerialize method, so assignFlag is always written, as
                /// null when unset unless the serializer settings drop nulls.
                /// </summary>
                public string assignFlag { get; set; }

                /// <summary>
                /// Kept as a string, so no date format is parsed or enforced here. Whatever text
                /// the caller stores is written as it is.
                /// </summary>
                public string ExpectedDate { get; set; }

                /// <summary>
                /// Json.NET finds this method by its name, ShouldSerialize plus the property name,
                /// and skips the property when it returns false. Example: with ExpectedDate = ""
                /// the method returns false and no "ExpectedDate" key is written; with "2020-03-31"
                /// it returns true. If the property is renamed and the method is not, the value is
                /// written again even when empty.
                /// </summary>
                public bool ShouldSerializeExpectedDate()
                {
                    if (String.IsNullOrEmpty(ExpectedDate))
                        return false;
                    else
                        return true;

                }
                /// <summary>
                /// Placed after the ShouldSerialize members but treated like every other section:
                /// it is omitted only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3CDNatureOfBusJson Form3CDNatureOfBus { get; set; }

                /// <summary>
                /// The JSON key is the lowercase word "type", exactly as the property is named.
                /// </summary>
                public string type { get; set; }

                /// <summary>
                /// The lowercase t must match the property name exactly, or Json.NET will not link
                /// the method to type, and empty values will then be written as "".
                /// </summary>
                public bool ShouldSerializetype()
                {
                    if (String.IsNullOrEmpty(type))
                        return false;
                    else
                        return true;
                }


                /// <summary>
                /// Metadata about the software that produced the JSON. Each string is dropped when
                /// null, but an empty string is still written. JSONCreationDate is plain text with
                /// no format check.
                /// </summary>
                public class CreationInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SWVersionNo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SWCreatedBy { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string JSONCreatedBy { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string JSONCreationDate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string IntermediaryCity { get; set; }
                }

                /// <summary>
                /// Form identity fields. AssessmentYear, SchemaVer and FormVer are strings, so
                /// values such as leading-zero versions keep their exact text and nothing here
                /// validates them.
                /// </summary>
                public class Form_DetailsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FormName { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Description { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AssessmentYear { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SchemaVer { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FormVer { get; set; }
                }

                /// <summary>
                /// Declaration points. Point1's type, Point1Json, is declared at the F3CB level,
                /// while point2Json, point3Json and point5Json are nested here. The JSON keys come
                /// from the property names (Point1, Point2 and so on), not from these class names.
                /// </summary>
                public class DeclarationJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Point1Json Point1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public point2Json Point2 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public point3Json Point3 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public point5Json Point5 { get; set; }

                    /// <summary>
                    /// None of these members has an attribute or a ShouldSerialize method, so each
                    /// of them is written every time, with null strings appearing as null.
                    /// </summary>
                    public class point2Json
                    {
                        public string I_We { get; set; }
                        public string TypeOfAccount { get; set; }
                        public string HeadOfficeLocation { get; set; }
                        /// <summary>
                        /// An int, so it is always written, 0 included. The key is
                        /// "NumberOfBrances" exactly as spelled here, and changing the spelling
                        /// changes the key read from and written to the JSON.
                        /// </summary>
                        public int NumberOfBrances { get; set; }
                    }

                    /// <summary>
                    /// Groups the four point-3 sub-blocks. Without attributes, an unset sub-block
                    /// is written as null rather than left out.
                    /// </summary>
                    public class point3Json
                    {
                        public PointAJson PointA { get; set; }
                        public PointB_AJson PointB_A { get; set; }
                        public PointB_BJson PointB_B { get; set; }
                        public PointB_CJson PointB_C { get; set; }
                    }


                    /// <summary>
                    /// The three wording strings are always written. Only Observations is dropped,
                    /// and only when the list is null, not when it is empty.
                    /// </summary>
                    public class point5Json
                    {
                        public string My_Our1 { get; set; }
                        public string My_Our2 { get; set; }
                        public string Me_Us { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ObservationsJson> Observations { get; set; }


                        /// <summary>
                        /// One observation as a code/value pair of strings. Both are always
                        /// written, as null when unset.
                        /// </summary>
                        public class ObservationsJson
                        {
                            public string ObservationsCode { get; set; }

                            public string ObservationsVal { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Name parts follow two different rules. FirstName and MiddleName are skipped when
                /// null or empty, while LastName is skipped only when null, so LastName = "" still
                /// produces "LastName": "".
                /// </summary>
                public class AssesseeNameJson
                {
                    public string FirstName { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so an empty first name never produces a
                    /// key. NullValueHandling.Ignore alone would still write "FirstName": "".
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        if (String.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;

                    }

                    public string MiddleName { get; set; }

                    /// <summary>
                    /// Same rule as ShouldSerializeFirstName: MiddleName = "" or null leaves the
                    /// key out, and any other text writes it.
                    /// </summary>
                    public bool ShouldSerializeMiddleName()
                    {
                        if (String.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;

                    }

                    /// <summary>
                    /// Uses the attribute, not a ShouldSerialize method, so only a null LastName is
                    /// dropped.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string LastName { get; set; }
                }
                /// <summary>
                /// Signer name and address block. FirstName, MiddleName, AddrDetail2,
                /// LocalityOrAreaName, PostOfficeName, IpAddress and FirmRegNum are dropped when
                /// null or empty. All other members are written every time. The ShouldSerialize
                /// methods here are matched by Json.NET only to this class's own properties, so the
                /// same-named methods in other classes do not affect them.
                /// </summary>
                public class OtherInformation1Json
                {
                    public string FirstName { get; set; }
                    /// <summary>
                    /// Leaves out FirstName when it is null or "". A value such as " " is not
                    /// empty, so it is written.
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        if (String.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;

                    }

                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (String.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;

                    }

                    /// <summary>
                    /// LastName, AddrDetail1, CityOrTownOrDistrict, LocalityOrArea, PostOffice,
                    /// StateCode, CountryCode, PinCode, Place, Date and MembershipNo have no guard,
                    /// so they always appear, as null when unset.
                    /// </summary>
                    public string LastName { get; set; }

                    public string AddrDetail1 { get; set; }

                    public string AddrDetail2 { get; set; }
                    /// <summary>
                    /// Only the second address line is optional: AddrDetail2 = "" drops the key,
                    /// while an empty AddrDetail1 is still written.
                    /// </summary>
                    public bool ShouldSerializeAddrDetail2()
                    {
                        if (String.IsNullOrEmpty(AddrDetail2))
                            return false;
                        else
                            return true;

                    }

                    public string CityOrTownOrDistrict { get; set; }

                    public string LocalityOrArea { get; set; }

                    /// <summary>
                    /// LocalityOrArea is always written, while this companion name appears only
                    /// when it holds text. For example, LocalityOrArea = "X" with
                    /// LocalityOrAreaName = "" writes only the first key.
                    /// </summary>
                    public string LocalityOrAreaName { get; set; }
                    public bool ShouldSerializeLocalityOrAreaName()
                    {
                        if (String.IsNullOrEmpty(LocalityOrAreaName))
                            return false;
                        else
                            return true;

                    }

                    public string PostOffice { get; set; }

                    /// <summary>
                    /// PostOffice is always written, and PostOfficeName is written only when
                    /// non-empty, following the same split as the locality pair above.
                    /// </summary>
                    public string PostOfficeName { get; set; }
                    public bool ShouldSerializePostOfficeName()
                    {
                        if (String.IsNullOrEmpty(PostOfficeName))
                            return false;
                        else
                            return true;

                    }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    public string PinCode { get; set; }

                    public string Place { get; set; }

                    /// <summary>
                    /// Plain string with no date parsing, so the stored text is written unchanged.
                    /// </summary>
                    public string Date { get; set; }

                    public string MembershipNo { get; set; }
                    public string IpAddress { get; set; }
                    /// <summary>
                    /// Drops IpAddress when it is null or "". Any non-empty text is written as it
                    /// is, without validation.
                    /// </summary>
                    public bool ShouldSerializeIpAddress()
                    {
                        if (String.IsNullOrEmpty(IpAddress))
                            return false;
                        else
                            return true;

                    }

                    public string FirmRegNum { get; set; }
                    /// <summary>
                    /// FirmRegNum appears only when it has text, so an empty registration number
                    /// leaves no key at all.
                    /// </summary>
                    public bool ShouldSerializeFirmRegNum()
                    {
                        if (String.IsNullOrEmpty(FirmRegNum))
                            return false;
                        else
                            return true;

                    }
                }
                /// <summary>
                /// Address used by Point1Json.AddressDetail. It applies the same optional-field
                /// rules as the address part of OtherInformation1Json: AddrDetail2,
                /// LocalityOrAreaName and PostOfficeName are dropped when null or empty, and the
                /// rest are always written.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail1 { get; set; }
                    public string AddrDetail2 { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so a one-line address writes only AddrDetail1.
                    /// </summary>
                    public bool ShouldSerializeAddrDetail2()
                    {
                        if (String.IsNullOrEmpty(AddrDetail2))
                            return false;
                        else
                            return true;

                    }
                    public string CityOrTownOrDistrict { get; set; }
                    public string LocalityOrArea { get; set; }
                    /// <summary>
                    /// Dropped when empty, while LocalityOrArea above is written even when null.
                    /// </summary>
                    public string LocalityOrAreaName { get; set; }
                    public bool ShouldSerializeLocalityOrAreaName()
                    {
                        if (String.IsNullOrEmpty(LocalityOrAreaName))
                            return false;
                        else
                            return true;

                    }
                    public string PostOffice { get; set; }
                    /// <summary>
                    /// Skipped by ShouldSerializePostOfficeName when null or "". PostOffice itself
                    /// is always written.
                    /// </summary>
                    public string PostOfficeName { get; set; }
                    public bool ShouldSerializePostOfficeName()
                    {
                        if (String.IsNullOrEmpty(PostOfficeName))
                            return false;
                        else
                            return true;

                    }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// A string, so any leading zeros in the code are kept exactly as entered.
                    /// </summary>
                    public string PinCode { get; set; }
                }

                /// <summary>
                /// Holds only a Date string, which is dropped when null but written when "".
                /// </summary>
                public class OtherInformation2Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }
                }

                /// <summary>
                /// Name, Address, MembershipNo, Place and Date drop only null. FirmRegNum is
                /// dropped when null or empty through its ShouldSerialize method.
                /// </summary>
                public class OtherInformation3Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Address { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string MembershipNo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Place { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }

                    public string FirmRegNum { get; set; }
                    /// <summary>
                    /// FirmRegNum = "" leaves the key out, while Name = "" in the same object is
                    /// still written, because Name is guarded only by the null-ignoring attribute.
                    /// </summary>
                    public bool ShouldSerializeFirmRegNum()
                    {
                        if (String.IsNullOrEmpty(FirmRegNum))
                            return false;
                        else
                            return true;

                    }
                }

                /// <summary>
                /// All five strings drop only null, so empty strings are written as "".
                /// </summary>
                public class OtherInformation4Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Place { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string OwnerType { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Address { get; set; }
                }

                /// <summary>
                /// Turnover and ratio inputs held as whole-number int values. Each ShouldSerialize
                /// method writes its value only when it is non-zero, so negative numbers are
                /// written and 0 is left out. Numerators and denominators are stored separately,
                /// and no ratio is computed in this class.
                /// </summary>
                public class ProfTurnOvrTypeJson
                {
                    /// <summary>
                    /// NullValueHandling has no effect on an int, which is never null, so
                    /// TotalTurnover is written every time, 0 included, unlike every other member
                    /// of this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public int TotalTurnover { get; set; }

                    public int GrossprofitTurnover { get; set; }
                    /// <summary>
                    /// Returns true for any non-zero value. For example, -500 is written and 0 is
                    /// omitted.
                    /// </summary>
                    public bool ShouldSerializeGrossprofitTurnover()
                    {
                        if (GrossprofitTurnover != 0)
                            return true;
                        else
                            return false;

                    }

                    public int NetprofitTurnover1 { get; set; }
                    /// <summary>
                    /// Same non-zero test: NetprofitTurnover1 = 0 produces no key.
                    /// </summary>
                    public bool ShouldSerializeNetprofitTurnover1()
                    {
                        if (NetprofitTurnover1 != 0)
                            return true;
                        else
                            return false;

                    }

                    public int StockInTrade { get; set; }
                    public bool ShouldSerializeStockInTrade()
                    {
                        if (StockInTrade != 0)
                            return true;
                        else
                            return false;

                    }

                    public int MaterialconsumedFinishedgoods { get; set; }
                    public bool ShouldSerializeMaterialconsumedFinishedgoods()
                    {
                        if (MaterialconsumedFinishedgoods != 0)
                            return true;
                        else
                            return false;

                    }

                    /// <summary>
                    /// The numerator and denominator of the gross profit figure are separate ints.
                    /// With GrosProfNumertr = 250000 and GrosProfDmntr = 0, only the numerator key
                    /// is written, and reading that JSON back leaves the denominator at 0.
                    /// </summary>
                    public int GrosProfNumertr { get; set; }
                    public bool ShouldSerializeGrosProfNumertr()
                    {
                        if (GrosProfNumertr != 0)
                            return true;
                        else
                            return false;

                    }

                    public int GrosProfDmntr { get; set; }
                    public bool ShouldSerializeGrosProfDmntr()
                    {
                        if (GrosProfDmntr != 0)
                            return true;
                        else
                            return false;

                    }

                    /// <summary>
                    /// Net profit numerator and denominator use the same non-zero rule as the gross
                    /// profit pair.
                    /// </summary>
                    public int NetProfNumertr { get; set; }
                    public bool ShouldSerializeNetProfNumertr()
                    {
                        if (NetProfNumertr != 0)
                            return true;
                        else
                            return false;

                    }

                    public int NetProfDmntr { get; set; }
                    public bool ShouldSerializeNetProfDmntr()
                    {
                        if (NetProfDmntr != 0)
                            return true;
                        else
                            return false;

                    }

                    /// <summary>
                    /// The stock-in-trade pair follows the same rule: each value is written only
                    /// when it is not zero.
                    /// </summary>
                    public int StockTradeNmrtr { get; set; }
                    public bool ShouldSerializeStockTradeNmrtr()
                    {
                        if (StockTradeNmrtr != 0)
                            return true;
                        else
                            return false;

                    }

                    public int StockTradeDmntr { get; set; }
                    public bool ShouldSerializeStockTradeDmntr()
                    {
                        if (StockTradeDmntr != 0)
                            return true;
                        else
                            return false;

                    }

                    /// <summary>
                    /// The material pair completes the numerator/denominator sets, and again a 0 in
                    /// either member leaves that key out.
                    /// </summary>
                    public int MaterialNumrtr { get; set; }
                    public bool ShouldSerializeMaterialNumrtr()
                    {
                        if (MaterialNumrtr != 0)
                            return true;
                        else
                            return false;

                    }

                    public int MaterialDmntr { get; set; }
                    public bool ShouldSerializeMaterialDmntr()
                    {
                        if (MaterialDmntr != 0)
                            return true;
                        else
                            return false;

                    }
                }
                /// <summary>
                /// Lowercase description is the JSON key as written. It is dropped when null or
                /// empty.
                /// </summary>
                public class CountryCodeJson
                {
                    public string description { get; set; }

                    public bool ShouldSerializedescription()
                    {
                        if (String.IsNullOrEmpty(description))
                            return false;
                        else
                            return true;

                    }
                }
                /// <summary>
                /// Point 1 of the declaration, nested one level deeper inside Declaration in the
                /// JSON. Only AadhaarCardNo has a guard. Every other member is always written.
                /// </summary>
                public class Point1Json
                {
                    public string I_We { get; set; }
                    public string DateofsigningTaxAuditReport { get; set; }
                    /// <summary>
                    /// An int, so Year is always written, as 0 when unset.
                    /// </summary>
                    public int Year { get; set; }
                    public string TypeOfAccount { get; set; }
                    public string StartDate { get; set; }
                    public string EndDate { get; set; }
                    /// <summary>
                    /// Nested name and address objects are written as null when unset, because
                    /// neither property has an attribute.
                    /// </summary>
                    public AssesseeNameJson AssesseeName { get; set; }
                    public AddressDetailJson AddressDetail { get; set; }
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// AadhaarCardNo = "" or null removes the key, and any other text is written
                    /// unchanged.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (String.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;

                    }

                    /// <summary>
                    /// PAN has no guard, so it is always written, as null when it is not set.
                    /// </summary>
                    public string PAN { get; set; }
                }
                /// <summary>
                /// I_We drops only null, while OCDI and OCDI_Description are dropped when null or
                /// empty.
                /// </summary>
                public class PointAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string I_We { get; set; }
                    public string OCDI { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so an empty OCDI leaves the key out.
                    /// </summary>
                    public bool ShouldSerializeOCDI()
                    {
                        if (String.IsNullOrEmpty(OCDI))
                            return false;
                        else
                            return true;

                    }
                    public string OCDI_Description { get; set; }
                    public bool ShouldSerializeOCDI_Description()
                    {
                        if (String.IsNullOrEmpty(OCDI_Description))
                            return false;
                        else
                            return true;

                    }
                }
                /// <summary>
                /// Both strings drop only null, so "" is still written.
                /// </summary>
                public class PointB_AJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string I_We { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string My_Our { get; set; }
                }
                /// <summary>
                /// My_Our1 and My_Our2 drop only null, as in PointB_AJson.
                /// </summary>
                public class PointB_BJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string My_Our1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string My_Our2 { get; set; }
                }
                /// <summary>
                /// All four strings and the nested PointSecond drop only null. Setting PointSecond
                /// to an empty PointSecondJson writes "PointSecond": {} because both of its members
                /// are null and dropped.
                /// </summary>
                public class PointB_CJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string My_Our1 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string My_Our2 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Me_Us { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PointFirst { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PointSecondJson PointSecond { get; set; }

                    /// <summary>
                    /// The key is lowercase typeOfAccount, which differs in case from TypeOfAccount
                    /// in Point1Json and point2Json. PLSD is written as named.
                    /// </summary>
                    public class PointSecondJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string typeOfAccount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PLSD { get; set; }
                    }
                }
            }
        }
    }
}
