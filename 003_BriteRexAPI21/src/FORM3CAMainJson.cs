namespace BriteRex.API21
{
    using System.Collections.Generic;
    using Newtonsoft.Json;

    /// <summary>
    /// FORM3CAMainJson includes all classes required to create a JSON file.
    /// Once the necessary information is filled up, the object file is then
    /// used by the Json Extractor to write to a Json file.
    /// </summary>
    public class FORM3CAMainJson
    {
        /// <summary>
        /// Gets of sets the object for Form3CAJson class.
        /// This is used to serialize into a Json file.
        /// </summary>
        public FORM3CAJson FORM3CA { get; set; }

        /// <summary>
        /// FORM3CAJson holds the root element of the Form 3CA Json document.
        /// </summary>
        public class FORM3CAJson
        {

            /// <summary>
            /// Gets or sets the object for F3CAJson.
            /// F3CA indicates the root element of the Form 3CA Json document.
            /// </summary>
            public F3CAJson F3CA { get; set; }

            /// <summary>
            /// F3CAJson includes all classes required to write into the
            /// JSON file.
            /// </summary>
            public class F3CAJson
            {
                /// <summary>
                /// Gets or sets the CreationInfo.
                /// CreationInfo gives the information related to schema version numbers,
                /// developer and software creation information.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreationInfoJson CreationInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form_Details.
                /// Form_Details is a container for elements that are related to metadata of the Form.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form_DetailsJson Form_Details { get; set; }

                /// <summary>
                /// Gets the Declaration.
                /// Declaration is a container for elements in the declaration section of the Audit Report Form 3CA-3CB-3CD.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }

                /// <summary>
                /// Gets or sets PartA.
                /// PartA basically has Reference number of audit report, who has audited the books of the assessee, the basis(section)
                /// of doing the audit and other basic details of audit and persons
                /// </summary>
                public Form3CDJson.PartAJson PartA { get; set; }

                /// <summary>
                /// Gets or sets Form3cdChangeInPartners.
                /// Form3cdChangeInPartners is container to hold information regarding change in constitution 
                /// of partners of a firm since last registration. 
                /// This is only applicable to assessees that are firms. 
                /// If the firm is not registered this is not applicable.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChangeInPartnersJson> Form3cdChangeInPartners { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdFirmAopDetailNew.
                /// Form3cdFirmAopDetailNew is a container to hold information regarding name of remaining partners other than the deceased partner in case of AOP
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFirmAopDetailNewJson Form3cdFirmAopDetailNew
                {
                    // NullValueHandling.Ignore on this property drops it only when the reference
                    // is null. If an instance is assigned with every field empty, it is still
                    // written as an object. Leave it null when the partner detail does not apply.
                    get;
                    // The setter must stay public. Newtonsoft.Json writes only public readable
                    // properties by default, and other code fills this model through the setter
                    // before serializing.
                    set;
                }

                /// <summary>
                /// Gets or sets the F3cdFirmAopDtlNatOfBusiness.
                /// F3cdFirmAopDtlNatOfBusiness is a container to hold information regarding nature of business or profession in the previous year in which partner died
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.F3cdFirmAopDtlNatOfBusinessJson F3cdFirmAopDtlNatOfBusiness
                {
                    // The property is written only when it is non-null. An assigned but unfilled
                    // F3cdFirmAopDtlNatOfBusinessJson still produces an object in the JSON.
                    get;
                    // The public setter is how this section gets filled. Leaving it null is the
                    // way to keep the nature-of-business block out of the output.
                    set;
                }

                /// <summary>
                /// Gets or sets the F3cdFirmAopDtlChangeInNature.
                /// F3cdFirmAopDtlChangeInNature is a container to hold information regarding change in nature of business or profession in the previous year in which partner died
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.F3cdFirmAopDtlChangeInNatureJson F3cdFirmAopDtlChangeInNature { get; set; }


                /// <summary>
                /// Gets or sets the Form3cdBooksOfAccLst.
                /// Form3cdBooksOfAccLst is a container to hold information all the books of account regularly maintianed by the firm 
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBooksOfAccLstJson> Form3cdBooksOfAccLst { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdBooksOfAccLstAddress
                /// Form3cdBooksOfAccLstAddress is a container to hold information regarding storage place of such books can be provided
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBooksOfAccLstAddressJson> Form3cdBooksOfAccLstAddress
                {
                    // Ignore checks for null only, so an empty list is still serialized as [].
                    // Leave the list null, not empty, when no storage addresses exist, so that the
                    // key is omitted.
                    get;
                    // The output keeps the order in which addresses are added to the list, so
                    // callers decide the sequence the entries appear in.
                    set;
                }


                /// <summary>
                /// Gets or sets the Form3cdProfGainsPresum
                /// Form3cdProfGainsPresum is a container to hold information regarding presumptive income including income 
                /// of immediately preceding 5 years under section 44B and 44BB
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsPresumJson> Form3cdProfGainsPresum { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChngMethAccVal
                /// Form3cdChngMethAccVal is a container to hold information regarding change in method of accounting during the year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChngMethAccValJson> Form3cdChngMethAccVal { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChngMethAccDtl
                /// Form3cdChngMethAccDtl is a container to hold information regarding details of change in method of accounting 
                /// and its effect on each item in balance sheet and profit and loss account
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChngMethAccDtlJson Form3cdChngMethAccDtl { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChngMethAccValChange
                /// Form3cdChngMethAccValChange is a container to hold information regarding effect of deviation from method of accounting regularly 
                /// employed by the assessee in respect of valuation of stock at the end of the year on each item in tax audit report
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChngMethAccValChangeJson Form3cdChngMethAccValChange
                {
                    // This single object, not a list, is omitted only when null. Assigning a new
                    // instance with no values writes an object whose inner fields follow their own
                    // null rules.
                    get;
                    // Keep the setter public so the stock-valuation deviation block can be filled
                    // in. A null value removes the key entirely.
                    set;
                }

                /// <summary>
                /// Gets or sets the Form3cdDisclValPK
                /// Form3cdDisclValPK is a container to hold information regarding change in accounting policy in accordance with ICAI
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDisclValPKJson> Form3cdDisclValPK { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDisclVal
                /// Form3cdDisclVal is a container to hold information regarding whether accounts are in conformity with AS notified by ICAI
                /// and any deviation with which accounts are prepared during the previous year with impact of the same to be shown
                /// separately.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDisclValJson> Form3cdDisclVal { get; set; }

                /// <summary>
                /// Gets or sets the MethodValCS
                /// MethodValCS is a container to hold information regarding method of valuation of closing stock
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.MethodValCSJson MethodValCS { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdCapAsstSit
                /// Form3cdCapAsstSit is a container to hold information regarding increament in respect of such assets or its value in whcih 
                /// appreciation exceeds 10% of its value as on the begining of previous year on accoount of scientific research or
                /// on account of any other event
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdCapAsstSitJson> Form3cdCapAsstSit { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtNotCredit
                /// Form3cdAmtNotCredit is a container to hold information regarding amount of admissible loss on compensation or 
                /// indemnity not credited to profit and loss account, chargeable to tax under section 41(1)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtNotCreditJson> Form3cdAmtNotCredit { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDrawbackRefundetc
                /// Form3cdDrawbackRefundetc is a container to hold information regarding amount of drawback of duty, tariff or excise duties
                /// or rebates or refund of such duties or tariff or excise duties under claims allowed in earlier years or in the year under
                /// report which were not credited to profit and loss account and remaining un-allowed or un-allowable in those years
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDrawbackRefundetcJson> Form3cdDrawbackRefundetc { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdLandBuildProperty
                /// Form3cdLandBuildProperty is a container to hold information acquistion of capital asset in the form of land or building or both
                /// or of goodwill or any exclusive right to carry - materialized in various sub-parts
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdLandBuildPropertyJson> Form3cdLandBuildProperty { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDeprAllw
                /// Form3cdDeprAllw is a container to hold information regarding amount of depreciation and other amount calculated 
                /// in accordance with income tax act, 1961 as detailed in 3CD
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDeprAllwJson> Form3cdDeprAllw { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDebitPlTotAllw
                /// Form3cdDebitPlTotAllw is a container to hold information regarding aggregate of amount of deprecition on which no 
                /// tax benefit detailed in 3CD has included
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDebitPlTotAllwJson> Form3cdDebitPlTotAllw { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdEmpBonusComm
                /// Form3cdEmpBonusComm is a container to hold information regarding amount of provision for payment of gratuity on
                /// which deduction under chapter VI is claimed
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdEmpBonusCommJson> Form3cdEmpBonusComm { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdEmpPfSuperann
                /// Form3cdEmpPfSuperann is a container to hold information regarding amount of employer`s contribution to provident fund, 
                /// superannuation fund or any other fund prescribed for the purpose of chapter IX
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdEmpPfSuperannJson> Form3cdEmpPfSuperann { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdEmpPfSuperannInfo
                /// Form3cdEmpPfSuperannInfo is a container to hold information regarding amount of employer`s contribution to provident fund, 
                /// superannuation fund or any other fund prescribed for the purpose of chapter IX
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdEmpPfSuperannInfoJson Form3cdEmpPfSuperannInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDebPLExpnditure
                /// Form3cdDebPLExpnditure is a container to hold information regarding expenditure, not being in the nature of capital expenditure
                /// or personal expenses of the assessee, debited to the profit and loss account, exceeding thirty thousand rupees,
                /// incurred by cheque on a day during the previous year otherwise than by an account payee cheque drawn on a bank or
                /// by an account payee bank draft
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDebPLExpnditureJson> Form3cdDebPLExpnditure { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40AInfo
                /// Form3cdAmtInadm40AInfo is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(i) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40AInfoJson Form3cdAmtInadm40AInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A
                /// Form3cdAmtInadm40A is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(i) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A1Info
                /// Form3cdAmtInadm40A1Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ia)(B) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A1InfoJson Form3cdAmtInadm40A1Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A1
                /// Form3cdAmtInadm40A1 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ia)(B) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A1 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A2Info
                /// Form3cdAmtInadm40A2Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ib) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A2InfoJson Form3cdAmtInadm40A2Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A2
                /// Form3cdAmtInadm40A2 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ib) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A2 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A3Info
                /// Form3cdAmtInadm40A3Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ii) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A3InfoJson Form3cdAmtInadm40A3Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A3
                /// Form3cdAmtInadm40A3 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(ii) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A3 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A4Info
                /// Form3cdAmtInadm40A4Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iii) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A4InfoJson Form3cdAmtInadm40A4Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A4
                /// Form3cdAmtInadm40A4 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iii) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A4 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A5Info
                /// Form3cdAmtInadm40A5Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iv) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A5InfoJson Form3cdAmtInadm40A5Info { get; set; }
                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A5
                /// Form3cdAmtInadm40A5 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iv) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A5 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A6Info
                /// Form3cdAmtInadm40A6Info is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(v) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAmtInadm40A6InfoJson Form3cdAmtInadm40A6Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40A6
                /// Form3cdAmtInadm40A6 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(v) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AJson> Form3cdAmtInadm40A6 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClauseiC
                /// Form3cdAmtInadm40ASubClauseiC is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(i)(C) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiC
                {
                    // This is a list of plain long amounts, not objects. A null list is omitted,
                    // but an empty list is written as []. Each element is serialized as a JSON
                    // number without any formatting or rounding.
                    get;
                    // Zero amounts in the list are still written, because Ignore affects only the
                    // null list reference and not its elements. Filter the values before assigning
                    // the list if zeros are not meant to appear.
                    set;
                }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClauseiia
                /// Form3cdAmtInadm40ASubClauseiia is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iia) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiia { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClauseiib
                /// Form3cdAmtInadm40ASubClauseiib is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iib) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiib { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClauseiii
                /// Form3cdAmtInadm40ASubClauseiii is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iii) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40ASubClauseiiiJson> Form3cdAmtInadm40ASubClauseiii { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClauseiv
                /// Form3cdAmtInadm40ASubClauseiv is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(iv) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClauseiv { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40ASubClausev
                /// Form3cdAmtInadm40ASubClausev is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(v) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<long> Form3cdAmtInadm40ASubClausev { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtInadm40AAmtDebit
                /// Form3cdAmtInadm40AAmtDebit is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40(a)(vi) and 40(a)(vib) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtInadm40AAmtDebitJson> Form3cdAmtInadm40AAmtDebit { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdIncomeUnderSec40A_3
                /// Form3cdIncomeUnderSec40A_3 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40A(3) of income tax act 1961
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncomeUnderSec40A_3Json> Form3cdIncomeUnderSec40A_3 { get; set; }

                /// <summary>
                /// Gets or sets the ExpendSec40A_3
                /// ExpendSec40A_3 is a container to hold information regarding amount of expenditure incurred and disallowed 
                /// u/s 40A(3) (New format) of income tax act 1961 in second sub-table
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.ExpendSec40A_3Json> ExpendSec40A_3
                {
                    // This list is omitted only when null. An empty ExpendSec40A_3 list still
                    // appears as [] next to the Form3cdIncomeUnderSec40A_3 list, and the two keys
                    // are serialized independently.
                    get;
                    // The public setter lets the caller fill this second 40A(3) table separately
                    // from Form3cdIncomeUnderSec40A_3. Neither list depends on the other being
                    // set.
                    set;
                }

                /// <summary>
                /// Gets or sets the Form3cdExpOth
                /// Form3cdExpOth is a container to hold information regarding details of amount admissible under any provision of this Act on payment
                /// basis, such payments not being amount inadmissible u/s 43B
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdExpOthJson> Form3cdExpOth { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdExpOthPK
                /// Form3cdExpOthPK is a container to hold information regarding break up of amount considered under previous item if equal
                /// to or more than 5000
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdExpOthPKJson Form3cdExpOthPK { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdInadm
                /// Form3cdInadm is a container to hold information regarding amount inadmissible under any provision of this Act relating to payments
                /// on which tax is not deducted or not paid on or before due date for filing Return of Income u/s 139(1)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdInadmJson> Form3cdInadm { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdPymtSec40a2bDetail
                /// Form3cdPymtSec40a2bDetail is a container to hold information regarding amount inadmissible under any provision of Act or 
                /// u/s 40(a)(3), being 20% of amount claimed as deduction u/s 40(a)(2)(b)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdPymtSec40a2bDetailJson> Form3cdPymtSec40a2bDetail { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdProfGainsTax
                /// Form3cdProfGainsTax is a container to hold information regarding tax paid on his behalf by any other person under 
                /// section 28 to 44DA
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsTaxJson> Form3cdProfGainsTax { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdProfGainsTaxSec41
                /// Form3cdProfGainsTaxSec41 is a container to hold information regarding details of any sum, taxable under section 41, 
                /// recovered after it has been allowed as deduction u/s 36(1)(vii) or section 37 in any earlier previous year(s).
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdProfGainsTaxSec41Json> Form3cdProfGainsTaxSec41 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b
                /// Form3cdUnpaidStrySec43b is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43bInfo
                /// Form3cdUnpaidStrySec43bInfo is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43bInfoJson Form3cdUnpaidStrySec43bInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b1
                /// Form3cdUnpaidStrySec43b1 is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b1 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b1Info
                /// Form3cdUnpaidStrySec43b1Info is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b1InfoJson Form3cdUnpaidStrySec43b1Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b2
                /// Form3cdUnpaidStrySec43b2 is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b2 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b2Info
                /// Form3cdUnpaidStrySec43b2Info is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b2InfoJson Form3cdUnpaidStrySec43b2Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b3
                /// Form3cdUnpaidStrySec43b3 is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdUnpaidStrySec43bJson> Form3cdUnpaidStrySec43b3 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdUnpaidStrySec43b3Info
                /// Form3cdUnpaidStrySec43b3Info is a container to hold information regarding details of any sum payable 
                /// by the assessee as an employer by way of contribution to any provident or superannuation or gratuity fund
                /// to the extent to which it has not been credited by him to the employee`s account on or before the due date.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdUnpaidStrySec43b3InfoJson Form3cdUnpaidStrySec43b3Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdTaxPassedThrPl
                /// Form3cdTaxPassedThrPl is a container to hold information regarding whether tax payable on any notional income credited
                /// as representing unclaimed refund (such as in respect of property tax, sales tax, wealth tax or any other tax is passed through
                /// the profit and loss account
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form3cdTaxPassedThrPl
                {
                    // This is a plain string, so NullValueHandling.Ignore removes it only when it
                    // is null. An empty string is written as "". Unlike ExpectedDate or type,
                    // there is no ShouldSerialize method here to drop the empty value.
                    get;
                    // Set this to null rather than "" when the answer is absent, if the key should
                    // be left out of the output.
                    set;
                }

                /// <summary>
                /// Gets or sets the Form3cdPl
                /// Form3cdPl is a container to hold information regarding details of each item adjusted to net profit as per normal applicables
                /// accounting standards but not deductible under the Act
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdPlJson> Form3cdPl { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdModvat
                /// Form3cdModvat is a container to hold information regarding whether any credit of MODVAT is availed by the assessee
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdModvatJson> Form3cdModvat { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdIncExpPriorPlAcc
                /// Form3cdIncExpPriorPlAcc is a container to hold information regarding whether credit of MODVAT is availed by the assessee and treated as
                /// income in accordance with Expert Advisory Committee on the ICAI
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncExpPriorPlAccJson> Form3cdIncExpPriorPlAcc { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec562viia
                /// Form3cdSec562viia is a container to hold information regarding amount chargeable to tax u/s Section 56(2)(viia)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec562viiaJson> Form3cdSec562viia { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec562viib
                /// Form3cdSec562viib is a container to hold information regarding amount chargeable to tax u/s Section 56(2)(vii)(b)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec562viibJson> Form3cdSec562viib { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec29IncOtherSourcesAb
                /// Form3cdSec29IncOtherSourcesAb is a container to hold information regarding details of income under the head `Income from other Sources` 
                /// chargeable to tax u/s 28
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec29IncOtherSourcesAbJson> Form3cdSec29IncOtherSourcesAb { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec29IncOtherSourcesBb
                /// Form3cdSec29IncOtherSourcesBb is a container to hold information regarding the details of income under the head `Income from other Sources` 
                /// chargeable to tax u/s 2FA or 56
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec29IncOtherSourcesBbJson> Form3cdSec29IncOtherSourcesBb { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec69d
                /// Form3cdSec69d is a container to hold information regarding details of income by way of taxable receipts by or on behalf of institution or
                /// association or fund or trust or any other body under section 10, 11 and 12
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec69dJson> Form3cdSec69d { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec92CE
                /// Form3cdSec92CE is a container to hold information regarding details of new/revised computation in respect of international transactions or specified
                /// domestic transactions
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec92CEJson> Form3cdSec92CE { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdIncurredExpenditure
                /// Form3cdIncurredExpenditure is a container to hold information regarding depreciation under normal provisions and under slum area assets (35A)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdIncurredExpenditureJson> Form3cdIncurredExpenditure { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdImpermissibleSec96
                /// Form3cdImpermissibleSec96 is a container to hold information regarding details of activity for which business license is held for a period of less than
                /// 6 months
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdImpermissibleSec96Json> Form3cdImpermissibleSec96 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtSec269ssDetail
                /// Form3cdAmtSec269ssDetail is a container to hold information regarding amount of loans or deposits in contravention of provisions of section 269SS taken during
                /// the previous year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtSec269ssDetailJson> Form3cdAmtSec269ssDetail { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269SSDtls
                /// Form3cdSec269SSDtls is a container to hold information regarding amount of loans or deposits in contravention of provisions of section 269SS taken during
                /// the previous year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269SSDtlsJson> Form3cdSec269SSDtls { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269ST31ba
                /// Form3cdSec269ST31ba is a container to hold information regarding details of amount received by cheque (other than account payee cheque) or
                /// cash in contravention of section 269st
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31baJson> Form3cdSec269ST31ba { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269ST31bb
                /// Form3cdSec269ST31bb is a container to hold information regarding form details of amount received by cheque (regardless of whether account payee or not)
                /// or cash in contravention of section 269st
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bbJson> Form3cdSec269ST31bb { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269ST31bc
                /// Form3cdSec269ST31bc is a container to hold information regarding details of amount received by cheque (other than account payee cheque) or
                /// cash in contravention of section 269st
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bcJson> Form3cdSec269ST31bc { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269ST31bd
                /// Form3cdSec269ST31bd is a container to hold information regarding details of amount received by cheque (regardless of whether account payee or not)
                /// or cash in contravention of section 269st
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269ST31bdJson> Form3cdSec269ST31bd { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAmtSec269tDetail
                /// Form3cdAmtSec269tDetail is a container to hold information regarding details of repayment of any loan or deposit otherwise than by
                /// account payee cheque or account payee bank draft during the previous year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdAmtSec269tDetailJson> Form3cdAmtSec269tDetail { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269TDtls
                /// Form3cdSec269TDtls is a container to hold information regarding details of repayment of any loan or deposit otherwise than by
                /// account payee cheque or account payee bank draft during the previous year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269TDtlsJson> Form3cdSec269TDtls { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec269TNewDtls
                /// Form3cdSec269TNewDtls is a container to hold information regarding details of repayment of any loan or deposit otherwise than by
                /// account payee cheque or account payee bank draft during the previous year
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec269TNewDtlsJson> Form3cdSec269TNewDtls { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdBflDa
                /// Form3cdBflDa is a container to hold information regarding benefits or perquisites (ESOP) value discount allowed be attributed to ESOP to any employee
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBflDaJson> Form3cdBflDa { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSpecloss73
                /// Form3cdSpecloss73 is a container to hold information regarding losses under the head `Speculative Business`
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpecloss73Json Form3cdSpecloss73 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSpec73A
                /// Form3cdSpec73A is a container to hold information regarding losses under the head `Business Carried on in India`
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpec73AJson Form3cdSpec73A { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSpecdeemdBus73
                /// Form3cdSpecdeemdBus73 is a container to hold information regarding losses under specified business catered to under section 35AD(8)(c)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSpecdeemdBus73Json Form3cdSpecdeemdBus73 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChapVIaChapIII
                /// Form3cdChapVIaChapIII is a container to hold information regarding deductions under Chapter VIA or Chapter III
                /// that is either not addressed in other labeled containers or to provide additional information about deductions claimed
                /// under Chapter VIA or Chapter III.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChapVIaChapIIIJson> Form3cdChapVIaChapIII { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChapXVIIInfo
                /// Form3cdChapXVIIInfo is a container to hold aggregate amount of tax deducted during the previous year.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdChapXVIIInfoJson Form3cdChapXVIIInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdChapXVII
                /// Form3cdChapXVII is a container to hold information regarding the amount of tax deducted at source which has not been paid before due date subject to attempt under Chapter XVII
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdChapXVIIJson> Form3cdChapXVII { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdTaxDedCollect
                /// Form3cdTaxDedCollect is a container to hold information regarding the amount of tax deducted or collected in a month or months in a previous year which has not been paid to the account of Central Government within the prescribed time subject to attempt under Chapter XVII
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdTaxDedCollectJson> Form3cdTaxDedCollect { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdTaxDedCollectInfo
                /// Form3cdTaxDedCollectInfo is a container to hold information regarding the amount of tax deducted or collected in a month or months in a previous year which has not been paid to the account of Central Government within the prescribed time subject to attempt under Chapter XVII
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdTaxDedCollectInfoJson Form3cdTaxDedCollectInfo { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec2011A206C7
                /// Form3cdSec2011A206C7 is a container to hold information regarding amount of tax deducted at source but not deposited in the account of Central Government in case of such person who has not furnished or overdue his return of income under section 200(1A)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdSec2011A206C7Json> Form3cdSec2011A206C7 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdSec2011A206C7Info
                /// Form3cdSec2011A206C7Info is a container to hold information regarding amount of tax deducted at source but not deposited in the account of Central Government in case of such person who has not furnished or overdue his return of income under section 200(1A)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdSec2011A206C7InfoJson Form3cdSec2011A206C7Info { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdTradeRawProdDet
                /// Form3cdTradeRawProdDet is a container to hold information regarding the details of goods manufactured or produced claimed to be deductible under section 80-IA or IB or 10AA or proviso to 96(2A) (b)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdTradeRawProdDetJson> Form3cdTradeRawProdDet { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdDistribtedProf115O
                /// Form3cdDistribtedProf115O is a container to hold information regarding the proportion of profit computed
                /// u/s 115 Oj(a) or has already been distributed or is deemed to have been distributed
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdDistribtedProf115OJson> Form3cdDistribtedProf115O { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdNatureOfDividend
                /// Form3cdNatureOfDividend is a container to hold information regarding the nature of income by way of dividend received by an Indian company from its subsidiary company
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdNatureOfDividendJson> Form3cdNatureOfDividend { get; set; }

                /// <summary>
                /// Gets or sets the Form3cd36BRecievedAmt
                /// Form3cd36BRecievedAmt is a container to hold information regarding the amount of subsidy, grant, reimbursement or compensation received/receivable against which deduction claimed under section 30 to 43D
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cd36BRecievedAmtJson> Form3cd36BRecievedAmt { get; set; }

                /// <summary>
                /// Gets or sets the CostAudit
                /// Cost Audit is a container to hold information regarding status of cost audit conducted if assessee is engaged in the production/manufacturing process.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.CostAuditJson CostAudit { get; set; }

                /// <summary>
                /// Gets or sets the AuditExcise
                /// AuditExcise is a container to hold information regarding whether assessee is covered under central excise law and his records
                /// were subject to an audit u/s 14A of Central Excise Act, 1994
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.AuditExciseJson AuditExcise { get; set; }

                /// <summary>
                /// Gets or sets the AuditSec72
                /// AuditSec72 is a container to hold information regarding whether assessee`s records are specified by any central excise as an audit u/s
                /// 72A, whether he was covered in audit and whether he had himself submitted that information relevant to audit to the Central Excise authorities on or before
                /// due date of filing of return of income
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.AuditSec72Json AuditSec72 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdRefundDmdPrevYr
                /// Form3cdRefundDmdPrevYr is a container to hold information regarding whether an amount of claim of refund and/or any demand outstanding as per
                /// the latest intimation under Section 143(1) received during the year has been debited or credited to the account
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdRefundDmdPrevYrJson> Form3cdRefundDmdPrevYr { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdFurnishStatemnt
                /// Form3cdFurnishStatemnt is a container to hold information regarding furnishing of the statement in Form 61 or Form 61A by any dealer, filed under Sales Tax Law.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdFurnishStatemntJson> Form3cdFurnishStatemnt { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdFurnishAltReportSec286
                /// Form3cdFurnishAltReportSec286 is a container to hold information regarding details of filing alternate report for the activities
                /// relating to international group whose ultimate parent entity resident of India
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFurnishAltReportSec286Json Form3cdFurnishAltReportSec286 { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdBreakUpGST
                /// Form3cdBreakUpGST is a container to hold information regarding the break-up of GST details.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Form3CDJson.Form3cdBreakUpGSTJson> Form3cdBreakUpGST { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdAccountingRatioCalculations
                /// Form3cdAccountingRatioCalculations is a container to hold information regarding accounting ratio calculations
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdAccountingRatioCalculationsJson Form3cdAccountingRatioCalculations { get; set; }

                /// <summary>
                /// Gets or sets the Form3cdFlags
                /// Form3cdFlags is a container to hold information whether the accounts of the assessee have been audited 
                /// under any other law as the provisions of the Income-tax Act, 1961, or under any other law and whether there are any 
                /// qualifications or disclaimers depicted by the same 
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3cdFlagsJson Form3cdFlags { get; set; }

                /// <summary>
                /// Gets or sets the OtherInformation1
                /// OtherInformation1 is a container to hold information regarding the details of person certifying in the audit report, 
                /// the membership no., the place and the date at which the audit report is certified.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherInformation1Json OtherInformation1 { get; set; }

                /// <summary>
                /// Gets the AssignFlag.
                /// AssignFlag is the flag which distinguishes whether the information needs to be submitted via upload or via assignment.                
                /// </summary>
                public string assignFlag { get; set; }

                /// <summary>
                /// Gets or sets the ExpectedDate.
                /// ExpectedDate is an element to provide expected date as no value is 
                /// available at the time of extracting details from third party software.
                /// </summary>
                public string ExpectedDate { get; set; }

                /// <summary>
                /// Checks the ExpectedDate.
                /// If NULL or empty then no value is serialized.
                /// </summary>
                /// <returns>No value if NULL or Empty.</returns>
                public bool ShouldSerializeExpectedDate()
                {
                    // Newtonsoft.Json finds this method by name, as "ShouldSerialize" followed by
                    // the exact property name, and calls it before writing ExpectedDate. If the
                    // property is renamed without renaming this method, the check is silently
                    // skipped. ExpectedDate has no NullValueHandling attribute, so this method is
                    // the only thing that keeps the key out of the output. It drops both null and
                    // "", whereas NullValueHandling.Ignore would drop only null.
                    if (string.IsNullOrEmpty(ExpectedDate))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Gets or sets the form3CDNatureOfBus.
                /// Form3CDNatureOfBus is an element to give the report the nature of Business
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Form3CDJson.Form3CDNatureOfBusJson Form3CDNatureOfBus { get; set; }

                /// <summary>
                /// Gets or sets the type.
                /// type is an element to give the report the type of class of entity
                /// </summary>
                public string type { get; set; }

                /// <summary>
                /// Checks the type.
                /// If NULL or empty then no value is serialized.
                /// </summary>
                /// <returns>No value if NULL or Empty.</returns>
                public bool ShouldSerializetype()
                {
                    // The method name has to match the lowercase property name "type" exactly,
                    // because Newtonsoft.Json matches it case-sensitively. If this were named
                    // ShouldSerializeType, it would never be called, and an empty or null type
                    // would be written to the output. Empty strings are dropped here as well as
                    // nulls, so the output never carries "type": "".
                    if (string.IsNullOrEmpty(type))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// AddressDetailJson defines all classes related to
                /// non-resident assessee.
                /// </summary>
                public class AddressDetailJson
                {
                    /// <summary>
                    /// Gets or sets the AddrDetail1.
                    /// AddrDetail1 is the Block/Street/Road of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AddrDetail1 { get; set; }

                    /// <summary>
                    /// Gets or sets the AddrDetail2.
                    /// AddrDetail2 is the Building/Village of the assessee.
                    /// </summary>
                    public string AddrDetail2 { get; set; }

                    /// <summary>
                    /// Checks the AddrDetail2.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeAddrDetail2()
                    {
                        // Only AddrDetail2 uses a method instead of the attribute in this class.
                        // That makes the second address line the one field here that is omitted
                        // when it is "" as well as when it is null. The other address fields are
                        // omitted only when they are null.
                        if (string.IsNullOrEmpty(AddrDetail2))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the City/Town/District.
                    /// CityOrTownOrDistrict is the City/Town/District of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string CityOrTownOrDistrict { get; set; }

                    /// <summary>
                    /// Gets or sets the LocalityOrArea.
                    /// LocalityOrArea is the Locality of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string LocalityOrArea { get; set; }

                    /// <summary>
                    /// Gets or sets the Locality/Area Name.
                    /// LocalityOrAreaName is the Locality of the assessee where value OTH is entered in LocalityOrArea.
                    /// </summary>
                    public string LocalityOrAreaName { get; set; }

                    /// <summary>
                    /// Checks the LocalityOrAreaName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeLocalityOrAreaName()
                    {
                        // LocalityOrAreaName is meaningful only when LocalityOrArea holds OTH.
                        // This check drops it when it is null or empty, but it does not compare it
                        // with LocalityOrArea. A non-empty name is still written even when
                        // LocalityOrArea holds something else.
                        if (string.IsNullOrEmpty(LocalityOrAreaName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the PostOffice.
                    /// PostOffice is the Post Office of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PostOffice { get; set; }

                    /// <summary>
                    /// Gets or sets the Post Office Name.
                    /// PostOfficeName is the Post Office of the assessee where value OTH is entered in PostOffice.
                    /// </summary>
                    public string PostOfficeName { get; set; }

                    /// <summary>
                    /// Checks the PostOfficeName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializePostOfficeName()
                    {
                        // PostOfficeName pairs with PostOffice holding OTH. Only null or ""
                        // suppresses it here, and PostOffice itself is not consulted.
                        if (string.IsNullOrEmpty(PostOfficeName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the StateCode.
                    /// StateCode is the State of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string StateCode { get; set; }

                    /// <summary>
                    /// Gets or sets the CountryCode.
                    /// CountryCode is the Country Code of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Gets or sets the PinCode.
                    /// PinCode is the Pin Code of the assessee.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PinCode { get; set; }
                }

                /// <summary>
                /// AssesseeNameJson defines all classes related to
                /// name of the assessee.
                /// </summary>
                public class AssesseeNameJson
                {
                    /// <summary>
                    /// Gets or sets the FirstName.
                    /// FirstName is the first name of the person.
                    /// </summary>
                    public string FirstName { get; set; }

                    /// <summary>
                    /// Checks the FirstName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeFirstName()
                    {
                        // FirstName is optional, for example for a person known by a single name.
                        // An empty or null FirstName is left out. LastName, by contrast, has only
                        // the null attribute, so "" would still be written for it.
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the MiddleName.
                    /// MiddleName is the middle name of the person.
                    /// </summary>
                    public string MiddleName { get; set; }

                    /// <summary>
                    /// Checks the MiddleName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeMiddleName()
                    {
                        // MiddleName is commonly blank. This keeps "MiddleName": "" out of the
                        // JSON as well as a null value.
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the LastName.
                    /// LastName is the Last name of the person.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string LastName { get; set; }
                }

                /// <summary>
                /// CreationInfoJson defines all classes related to
                /// Software, Software Developer and software creation information.
                /// </summary>
                public class CreationInfoJson
                {
                    /// <summary>
                    /// Gets or sets the SWVersionNo.
                    /// SWVersionNo is the software version number.
                    /// </summary>
                    public string SWVersionNo { get; set; }

                    /// <summary>
                    /// Gets or sets the SWCreatedBy.
                    /// SWCreatedBy is a code which indicates the name of the certified
                    /// software provider.
                    /// </summary>
                    public string SWCreatedBy { get; set; }

                    /// <summary>
                    /// Gets or sets the JSONCreatedBy.
                    /// JSONCreatedBy is the container for the information on the CA/TaxPayer/Authorized person that created the form JSON
                    /// </summary>
                    public string JSONCreatedBy { get; set; }

                    /// <summary>
                    /// Gets or sets the JSONCreationDate.
                    /// JSONCreationDate is the container for the date on which the form JSON is created
                    /// </summary>
                    public string JSONCreationDate { get; set; }

                    /// <summary>
                    /// Gets or sets the IntermediaryCity.
                    /// IntermediaryCity is the City of the Intermediary who creates the Form JSON file.
                    /// </summary>
                    public string IntermediaryCity { get; set; }
                }

                /// <summary>
                /// Form_DetailsJson defines all classes related to
                /// Form Meta-Data Information.
                /// </summary>
                public class Form_DetailsJson
                {
                    /// <summary>
                    /// Gets or sets the FormName.
                    /// FormName is the name of the Form.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FormName { get; set; }

                    /// <summary>
                    /// Gets or sets the Description.
                    /// Description is the description of the Form.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Description { get; set; }

                    /// <summary>
                    /// Gets or sets the AssessmentYear.
                    /// AssessmentYear is the year for which the tax audit report is filed.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AssessmentYear { get; set; }

                    /// <summary>
                    /// Gets or sets the SchemaVer.
                    /// SchemaVer is the schema version of Form 3CA-3CB / 3CD.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SchemaVer { get; set; }

                    /// <summary>
                    /// Gets or sets the FormVer.
                    /// FormVer is the form version of Form 3CA-3CB / 3CD.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FormVer { get; set; }
                }

                /// <summary>
                /// OtherInformation1Json defines all class related to
                /// Place and Date of Audit Report filed
                /// </summary>
                public class OtherInformation1Json
                {
                    /// <summary>
                    /// Gets or sets the FirstName.
                    /// FirstName is the first name of the person.
                    /// </summary>
                    public string FirstName { get; set; }

                    /// <summary>
                    /// Checks the FirstName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeFirstName()
                    {
                        // OtherInformation1Json has no NullValueHandling attributes on its plain
                        // fields. So LastName, Place, Date, MembershipNo and the address parts are
                        // written as null when they are unset. Only the fields with a
                        // ShouldSerialize method, such as this FirstName, are dropped when they
                        // are empty.
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Gets or sets the MiddleName.
                    /// MiddleName is the middle name of the person.
                    /// </summary>
                    public string MiddleName { get; set; }

                    /// <summary>
                    /// Checks the MiddleName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeMiddleName()
                    {
                        // MiddleName of the certifying person is dropped when it is null or "".
                        // The rest of the name fields in this class are always written.
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the LastName.
                    /// LastName is the last name of the person.
                    /// </summary>
                    public string LastName { get; set; }

                    /// <summary>
                    /// Gets or sets the AddrDetail1.
                    /// AddrDetail1 is the Block/Street/Road of the assessee.
                    /// </summary>
                    public string AddrDetail1 { get; set; }

                    /// <summary>
                    /// Gets or sets the AddrDetail2.
                    /// AddrDetail2 is the Building/Village of the assessee.
                    /// </summary>
                    public string AddrDetail2 { get; set; }
                    /// <summary>
                    /// Checks the AddrDetail2.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeAddrDetail2()
                    {
                        // The second address line of the certifier is omitted when it is blank.
                        // AddrDetail1, CityOrTownOrDistrict and the other address fields here are
                        // always emitted, even as null.
                        if (string.IsNullOrEmpty(AddrDetail2))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the CityOrTownOrDistrict.
                    /// CityOrTownOrDistrict is the City/Town/District of the assessee.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }

                    /// <summary>
                    /// Gets or sets the LocalityOrArea.
                    /// LocalityOrArea is the Locality of the assessee.
                    /// </summary>
                    public string LocalityOrArea { get; set; }

                    /// <summary>
                    /// Gets or sets the LocalityOrAreaName.
                    /// LocalityOrAreaName is the Locality of the assessee where value OTH is entered in LocalityOrArea.
                    /// </summary>
                    public string LocalityOrAreaName { get; set; }

                    /// <summary>
                    /// Checks the LocalityOrAreaName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeLocalityOrAreaName()
                    {
                        // This field is dropped when it is null or empty. Whether it agrees with
                        // LocalityOrArea being OTH is not checked here.
                        if (string.IsNullOrEmpty(LocalityOrAreaName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the PostOffice.
                    /// PostOffice is the Post Office of the assessee.
                    /// </summary>
                    public string PostOffice { get; set; }

                    /// <summary>
                    /// Gets or sets the PostOfficeName.
                    /// PostOfficeName is the Post Office of the assessee where value OTH is entered in PostOffice.
                    /// </summary>
                    public string PostOfficeName { get; set; }

                    /// <summary>
                    /// Checks the PostOfficeName.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializePostOfficeName()
                    {
                        // This field is dropped when it is null or empty. Whether it agrees with
                        // PostOffice being OTH is not checked here.
                        if (string.IsNullOrEmpty(PostOfficeName))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the StateCode.
                    /// StateCode is the State of the assessee.
                    /// </summary>
                    public string StateCode { get; set; }

                    /// <summary>
                    /// Gets or sets the CountryCode.
                    /// CountryCode is the Country Code of the assessee.
                    /// </summary>
                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Gets or sets the PinCode.
                    /// PinCode is the Pin Code of the assessee.
                    /// </summary>
                    public string PinCode { get; set; }

                    /// <summary>
                    /// Gets or sets the Place.
                    /// Place is container to indicate place of doing Audit
                    /// </summary>
                    public string Place { get; set; }

                    /// <summary>
                    /// Gets or sets the Date.
                    /// Date is container which indicates date of doing Audit
                    /// </summary>
                    public string Date { get; set; }

                    /// <summary>
                    /// Gets or sets the MembershipNo.
                    /// MembershipNo is the container which holds the membership number of the auditor
                    /// </summary>
                    public string MembershipNo { get; set; }

                    /// <summary>
                    /// Gets or sets the IpAddress.
                    /// IpAddress is a string which stores the IpAddress.
                    /// </summary>
                    public string IpAddress { get; set; }

                    /// <summary>
                    /// Checks the IpAddress.
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeIpAddress()
                    {
                        // IpAddress is written only when it has a value. An unset or empty address
                        // produces no key, so the output never carries "IpAddress": null.
                        if (string.IsNullOrEmpty(IpAddress))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Gets or sets the FirmRegNum.
                    /// FirmRegNum is a container which stores the Firm Registration Number (ICAI)
                    /// </summary>
                    public string FirmRegNum { get; set; }

                    /// <summary>
                    /// Check the FirmRegNum
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeFirmRegNum()
                    {
                        // FirmRegNum applies only when the report is signed for a firm. A blank
                        // value removes the key rather than sending an empty string.
                        if (string.IsNullOrEmpty(FirmRegNum))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// OtherInformation2Json defines all class related to
                /// Place and Date of Audit Report filed
                /// </summary>
                public class OtherInformation2Json
                {
                    /// <summary>
                    /// Gets or sets the Date.
                    /// Date is container which indicates date of doing Audit
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }
                }

                /// <summary>
                /// OtherInformation3Json defines all class related to
                /// Place and Date of Audit Report filed
                /// </summary>
                public class OtherInformation3Json
                {
                    /// <summary>
                    /// Gets or sets the Name.
                    /// Name is container which indicates name of the person
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Name { get; set; }

                    /// <summary>
                    /// Gets or sets the Address.
                    /// Address is container which indicates address of the business
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Address { get; set; }

                    /// <summary>
                    /// Gets or sets the MembershipNo.
                    /// MembershipNo is the container which holds the membership number of the auditor
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string MembershipNo { get; set; }

                    /// <summary>
                    /// Gets or sets the Place.
                    /// Place is container to indicate place of doing Audit
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Place { get; set; }

                    /// <summary>
                    /// Gets or sets the Date.
                    /// Date is container which indicates date of doing Audit
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }

                    /// <summary>
                    /// Gets or sets the FirmRegNum.
                    /// FirmRegNum is a container which stores the Firm Registration Number (ICAI)
                    /// </summary>
                    public string FirmRegNum { get; set; }

                    /// <summary>
                    /// Check the FirmRegNum
                    /// If NULL or empty then no value is serialized.
                    /// </summary>
                    /// <returns>No value if NULL or Empty.</returns>
                    public bool ShouldSerializeFirmRegNum()
                    {
                        // This is the same rule as the FirmRegNum in OtherInformation1Json. This
                        // class is separate, so changing one check does not change the other.
                        if (string.IsNullOrEmpty(FirmRegNum))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// OtherInformation4Json defines all class related to
                /// Place and Date of Audit Report filed
                /// </summary>
                public class OtherInformation4Json
                {
                    /// <summary>
                    /// Gets or sets the Date.
                    /// Date is container which indicates date of doing Audit
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Date { get; set; }

                    /// <summary>
                    /// Gets or sets the Place.
                    /// Place is container to indicate place of doing Audit
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Place { get; set; }

                    /// <summary>
                    /// Gets or sets the OwnerType.
                    /// OwnerType is a container which stores the type of owner
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string OwnerType { get; set; }

                    /// <summary>
                    /// Gets or sets the Name.
                    /// Name is container which indicates name of the person
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Name { get; set; }

                    /// <summary>
                    /// Gets or sets the Address.
                    /// Address is container which indicates address of the business
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Address { get; set; }
                }

                /// <summary>
                /// Declaration class defines all the containers to hold information
                /// contained in the declaration section and point 2 of the audit report
                /// </summary>
                public class DeclarationJson
                {
                    /// <summary>
                    /// Gets or sets the Point1.
                    /// Point1 is a container to hold information contained in the point 1 section, table and declaration section of form 3CA-3CB / 3CD.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Point1Json Point1 { get; set; }

                    /// <summary>
                    /// Gets or sets the Point3.
                    /// Point3 is a container to hold information contained in the point 3 section, table and declaration section of form 3CA-3CB / 3CD.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Point3Json Point3 { get; set; }

                    /// <summary>
                    /// Point1Json class defines all the containers to hold information
                    /// contained in the point 1 of the declaration section of 
                    /// Form 3CA/3CB and 3CD
                    /// </summary>
                    public class Point1Json
                    {
                        /// <summary>
                        /// Gets or sets the I_We1.
                        /// I_We1 is container to hold information whether the audit report is made by individual or by firm
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string I_We1 { get; set; }

                        /// <summary>
                        /// Gets or sets the AssesseeName.
                        /// AssesseeName is a container to hold the name of the individual; or if the audit report is by a partner/qualified employee, 
                        /// then the name of the individual who has signed the audit report as a partner/qualified employee on behalf of the firm; 
                        /// or the partner of the firm, who has signed the audit report on behalf of the firm.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeNameJson AssesseeName { get; set; }

                        /// <summary>
                        /// Gets or sets the AddressDetail.
                        /// AddressDetail is a container to hold the residential address of the partner of the firm who has signed and/or certified the audit report on behalf of the firm, or the residential address of the individual or the residential address of the qualified employee.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailJson AddressDetail { get; set; }

                        /// <summary>
                        /// Gets or sets the PAN.
                        /// PAN is container to hold indentification number provided by Income Tax Departmnet
                        /// </summary>
                        public string PAN { get; set; }

                        /// <summary>
                        /// Checks the PAN.
                        /// If NULL or empty then no value is serialized.
                        /// </summary>
                        /// <returns>No value if NULL or Empty.</returns>
                        public bool ShouldSerializePAN()
                        {
                            // PAN is omitted when it is null or empty. The shown code does not
                            // enforce that either PAN or AadhaarCardNo is present; both may end up
                            // missing from the output.
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Gets or sets the AadhaarCardNo.
                        /// AadhaarCardNo is container to hold the Aadhaar card number
                        /// </summary>
                        public string AadhaarCardNo { get; set; }

                        /// <summary>
                        /// Checks AadhaarCardNo.
                        /// If NULL or empty then no value is serialized.
                        /// </summary>
                        /// <returns>No value if NULL or Empty.</returns>
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            // AadhaarCardNo is written only when it is non-empty. Its format is
                            // not validated here, so whatever string is set is serialized as is.
                            if (string.IsNullOrEmpty(AadhaarCardNo))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Gets or sets the Me_Us_Ms.
                        /// Me_Us_Ms is container to specify to whom the assessee belongs to i.e, either Me, Us or Ms.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string Me_Us_Ms { get; set; }

                        /// <summary>
                        /// Gets or sets the CA_FirmName.
                        /// CA_FirmName is container to hold information whether it is a firm or Mr.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string CA_FirmName { get; set; }

                        /// <summary>
                        /// Gets or sets the Act.
                        /// Act is contaienr to hold inforamtion regarding the relevant act under which the audit report is digitally signed.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string Act { get; set; }

                        /// <summary>
                        /// Gets or sets Other_Act.
                        /// Other_Act is container to hold information if there are any other Acts
                        /// </summary>
                        public string Other_Act { get; set; }

                        /// <summary>
                        /// Checks the Other_Act.
                        /// If NULL or empty then no value is serialized.
                        /// </summary>
                        /// <returns>No value if NULL or Empty.</returns>
                        public bool ShouldSerializeOther_Act()
                        {
                            // Other_Act is meant to carry text only when some other Act is
                            // referred to. A null or empty value drops the key, while Act itself
                            // is omitted only when it is null.
                            if (string.IsNullOrEmpty(Other_Act))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Gets or sets the I_We2.
                        /// I_We2 is container to hold information whether the report is given by individual or by firm
                        /// </summary>
                        public string I_We2 { get; set; }

                        /// <summary>
                        /// Gets or sets My_Our_Their.
                        /// My_Our_Their is a container to provide information to say whether he or she or it is relying on the information provided 
                        /// by personnel engaged by him or her or it for the purposes of audit.
                        /// </summary>
                        public string My_Our_Their { get; set; }

                        /// <summary>
                        /// Gets or sets AuditDated.
                        /// AuditDated is container to hold information regarding the date of report to which it relates 
                        /// </summary>
                        public string AuditDated { get; set; }

                        /// <summary>
                        /// Gets or sets the DateofsigningTaxAuditReport.
                        /// DateofsigningTaxAuditReport is container to hold information regarding date of signing the tax audit report
                        /// </summary>
                        public string DateofsigningTaxAuditReport { get; set; }

                        /// <summary>
                        /// Gets or sets the PointA.
                        /// PointA is container to hold information regarding the type of book of account used by the assessee and the period of audit of accounts
                        /// of the assessee.
                        /// </summary>
                        public PointAJson PointA { get; set; }

                        /// <summary>
                        /// Gets or sets the AuditYearDate.
                        /// AuditYearDate is a container to hold information regarding the period of audit of accounts of 
                        /// the assessee - 
                        ///     the beginning of the previous year; 
                        ///     the end of the previous year.
                        /// </summary>
                        public string AuditYearDate { get; set; }

                        /// <summary>
                        /// Gets or sets the PointC.
                        /// PointC is a container to hold information regarding the conditional statement on type of audit of accounts of
                        /// the assessee. It shows which proforma has been used
                        /// </summary>
                        public string PointC { get; set; }
                    }

                    /// <summary>
                    /// Point3Json class defines all the containers to hold information
                    /// contained in the point 3 of the declaration section of 
                    /// Form 3CA/3CB and 3CD
                    /// </summary>
                    public class Point3Json
                    {
                        /// <summary>
                        /// Gets or sets the My_Our1.
                        /// My_Our1 is a container to provide information to say whether in my or our opinion and if belief, 
                        /// books of account or other relevant documents or evidence examined and found necessary for the purpose of audit.
                        /// </summary>
                        public string My_Our1 { get; set; }

                        /// <summary>
                        /// Gets or sets the My_Our2.
                        /// My_Our2 is a container to provide information to say whether in my or our opinion and if belief, 
                        /// information and explanations given by assessee found necessary for the purposes of audit.
                        /// </summary>
                        public string My_Our2 { get; set; }

                        /// <summary>
                        /// Gets or sets the Me_Us.
                        /// Me_Us is a container to indicate whether in case of individual or AOP, BOI, he has all or not all information and explanations that are found
                        /// necessary for the audit.
                        /// </summary>
                        public string Me_Us { get; set; }

                        /// <summary>
                        /// Gets or sets the Observations.
                        /// Observations is a container to hold the observation made by the auditors related to the assessee.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ObservationsJson> Observations { get; set; }
                    }
                }

                /// <summary>
                /// PointA class defines all the containers to hold information
                /// contained in the point a of the declaration section of 
                /// Form 3CA/3CB and 3CD
                /// </summary>
                public class PointAJson
                {
                    /// <summary>
                    /// Gets or sets the TypeOfAccount.
                    /// TypeOfAccount is a container to hold book of account - relevant provisions of the Income-tax Act, 1961, or under any other law, if 
                    /// any - under which the audit report in form 3CA or Form 3CB has been furnished.
                    /// </summary>
                    public string TypeOfAccount { get; set; }

                    /// <summary>
                    /// Gets or sets the AuditStartDate.
                    /// AuditStartDate is the container to indicate start date of the audit done by the auditor.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditStartDate { get; set; }

                    /// <summary>
                    /// Gets or sets the AuditEndDate.
                    /// AuditEndDate is the container to indicate end date of the audit done by the auditor.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditEndDate { get; set; }
                }

                /// <summary>
                /// ObservationsJson class defines all the containers to hold information
                /// contained in point 2 of the declaration section of Form 3CA-3CB and 3CD
                /// </summary>
                public class ObservationsJson
                {
                    /// <summary>
                    /// Gets or sets the ObservationsCode.
                    /// ObservationsCode is a container to hold the observations code made by the audit.
                    /// </summary>
                    public string ObservationsCode { get; set; }

                    /// <summary>
                    /// Gets or sets the ObservationsVal.
                    /// ObservationsVal is a container to hold the observations description made by the audit.
                    /// </summary>
                    public string ObservationsVal { get; set; }
                }
            }
        }
    }
}
