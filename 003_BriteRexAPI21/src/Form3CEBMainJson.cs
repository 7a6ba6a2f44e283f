/*
 * Defines the object graph that Newtonsoft.Json writes to, or reads from, one nested JSON
 * document. The root object holds header strings, two long totals, flag strings that start as "N",
 * and one optional list for each kind of detail row; each row and address shape is a nested class.
 * Nothing here computes values: callers fill the properties and pass the root to Json.NET. Two
 * mechanisms decide what gets written. [JsonProperty(NullValueHandling = Ignore)] drops a member
 * only when it is null. A public ShouldSerializeX() method, which Json.NET finds by name, drops X
 * when it returns false; here that means a null or empty string, or a zero number. Members with
 * neither mechanism are always written.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the document. Under the default contract resolver, JSON keys are the C# property
    /// names with their casing, so renaming a property changes the output. The method name must
    /// also track the property: renaming a property that has a ShouldSerialize partner without
    /// renaming the method means Json.NET no longer finds the method and writes the member
    /// unconditionally. Code outside refers to the nested classes as Form3CEBMainJson.&lt;name&gt;.
    /// </summary>
    public class Form3CEBMainJson
    {
        /// <summary>
        /// These header strings carry no attribute and no ShouldSerialize method. Under default
        /// settings, an unset one is written as "verSalutation": null instead of being left out.
        /// </summary>
        public string verSalutation { get; set; }
        public string annName { get; set; }
        public string annAddress { get; set; }
        public string annPan { get; set; }
        public string previousYear { get; set; }
        /// <summary>
        /// Json.NET pairs this method with previousYear through the name ShouldSerialize + property
        /// name and calls it only while writing; reading JSON ignores it. Null and "" both return
        /// false, so the key is left out. A whitespace-only value such as " " passes
        /// String.IsNullOrEmpty and is written.
        /// </summary>
        public bool ShouldSerializepreviousYear()
        {
            if (String.IsNullOrEmpty(this.previousYear)) return false; else return true;
        }
        public string salutation1 { get; set; }
        public string salutation6 { get; set; }
        public string salutation2 { get; set; }
        public string salutation3 { get; set; }
        public string salutation4 { get; set; }
        public string salutation5 { get; set; }
        public string caName { get; set; }
        public string address2 { get; set; }
        public string membershipNo { get; set; }
        public string firmRegNo { get; set; }
        public string place { get; set; }
        public string date { get; set; }
        public string name { get; set; }
        public string assesseeAddress { get; set; }
        public string pan { get; set; }
        /// <summary>
        /// NullValueHandling.Ignore drops aadhaar only when it is null. An empty string is still
        /// written as "aadhaar": "", unlike the ShouldSerialize members nearby, which drop "" too.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string aadhaar { get; set; }
        public string f3cebSector { get; set; }
        /// <summary>
        /// Same rule as previousYear: f3cebSector is omitted when null or "", and written
        /// otherwise, including whitespace-only text.
        /// </summary>
        public bool ShouldSerializef3cebSector()
        {
            if (String.IsNullOrEmpty(this.f3cebSector)) return false; else return true;
        }
        /// <summary>
        /// Ignore tests only for null, so a null list removes the key but an empty list is still
        /// written as []. To leave the key out, keep the property null rather than assigning a new,
        /// empty List.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebSectorDetailsJson> form3cebSectorDetails { get; set; }
        public string annStatus { get; set; }
        public string annPrevYearEnd { get; set; }
        public string annAssessYear { get; set; }
        /// <summary>
        /// aggInt and aggDom are long value types, so they can never be null and are always
        /// written. An unset total appears as 0, and values follow the full signed 64-bit range.
        /// </summary>
        public long aggInt { get; set; }
        public long aggDom { get; set; }

        /// <summary>
        /// Every list property on the root follows the same rule: null drops the key, an empty list
        /// gives [], and each element is written by the rules of its own class below.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form3cebentrpdetailsJson> form3cebEntrpDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranTangibleDetailsJson> form3cebTranTangibleDetails { get; set; }
        /// <summary>
        /// tangibleFlagB and tangibleFlagC have no initializer, unlike the flag block further down.
        /// On a fresh instance they are null and, without any rule, are written as null.
        /// </summary>
        public string tangibleFlagB { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranTangibleDetailsBJson> form3cebTranTangibleDetailsB { get; set; }
        public string tangibleFlagC { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranTangibleDetailsCJson> form3cebTranTangibleDetailsC { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranIntangibleDetailsJson> form3cebTranIntangibleDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranServicesDetailsJson> form3cebTranServicesDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form3cebtranmoneydetailsJson> form3cebTranMoneyDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranGuaranteeDetailsJson> form3cebTranGuaranteeDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranMrktSecuritiesDetailsJson> form3cebTranMrktSecuritiesDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranMutualAgreemntDetailsJson> form3cebTranMutualAgreemntDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranBusinessDetailsJson> form3cebTranBusinessDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranBearOnAssetDetailsJson> form3cebTranBearOnAssetDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranPriorAgreemntDetailsJson> form3cebTranPriorAgreemntDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranExpenditueDetailsJson> form3cebTranExpenditueDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranAcquireGoodsDetailsJson> form3cebTranAcquireGoodsDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranAcquireGoodsDetailsBJson> form3cebTranAcquireGoodsDetailsB { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebDomEntrpDetailsJson> form3cebDomEntrpDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebPersonBusinessDetailsJson> form3cebPersonBusinessDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebDomesticTransactionDetailsJson> form3cebDomesticTransactionDetails { get; set; }
        /// <summary>
        /// domesticTransactionDocDetails is a single string, not a list. Only null is dropped; ""
        /// is written.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string domesticTransactionDocDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form3cebTranOtherDetailsJson> form3cebTranOtherDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form3cebobservationsJson> form3cebObservations { get; set; }
        /// <summary>
        /// dateOfAudit is plain text with the null-only rule. The class applies no date format or
        /// check, so any non-null string is written as given.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string dateOfAudit { get; set; }
        /// <summary>
        /// CreationInfo and Form_Details have no null rule. When unset they are written as JSON
        /// null instead of being omitted; when set, their inner strings are all written.
        /// </summary>
        public CreationinfoJson CreationInfo { get; set; }
        public Form_DetailsJson Form_Details { get; set; }
        /// <summary>
        /// Each flag from here down starts as "N" through its property initializer, so a fresh root
        /// serializes every one as "N". When reading, a missing key leaves "N" in place, but an
        /// explicit JSON null replaces it with null. No code here links a flag to its matching
        /// list, so setting a list leaves its flag unchanged and callers must keep the two in step.
        /// </summary>
        public string tangibleFlag { get; set; } = "N";
        public string intangibleFlag { get; set; } = "N";
        public string servicesFlag { get; set; } = "N";
        public string moneyFlag { get; set; } = "N";
        public string guaranteeFlag { get; set; } = "N";
        public string mrktSecuritiesFlag { get; set; } = "N";
        public string mutualAgreemntFlag { get; set; } = "N";
        public string businessFlag { get; set; } = "N";
        public string bearOnAssetFlag { get; set; } = "N";
        public string priorAgreemntFlag { get; set; } = "N";
        public string acquireGoodsFlag { get; set; } = "N";
        public string acquireGoodsFlagB { get; set; } = "N";
        public string moreProfitFlag { get; set; } = "N";

        /// <summary>
        /// These three flags follow the same "N" default and the same reading behaviour as the
        /// block above.
        /// </summary>
        public string personBusinessFlag { get; set; } = "N";
        public string otherFlag { get; set; } = "N";
        public string domesticTransactionFlag { get; set; } = "N";
        /// <summary>
        /// Row shape that matches form3cebDomEntrpDetailsJson and form3cebPersonBusinessDetailsJson
        /// field for field. quantity is text while both amounts are long, so the amounts are always
        /// written (0 when unset). observations is the only member dropped, when it is null or "".
        /// </summary>
        public class form3cebDomesticTransactionDetailsJson
        {
            public string entrpName { get; set; }
            public string descType { get; set; }
            public string businessDesc { get; set; }
            public string quantity { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            public bool ShouldSerializeobservations()
            {
                if (String.IsNullOrEmpty(this.observations)) return false; else return true;
            }
        }
        /// <summary>
        /// One sector entry, optionally carrying sub-sector rows. With sector null or "" and the
        /// sub-sector list null, the entry is written as {}.
        /// </summary>
        public class form3cebSectorDetailsJson
        {
            public string sector { get; set; }
            public bool ShouldSerializesector()
            {
                if (String.IsNullOrEmpty(this.sector)) return false; else return true;
            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form3cebSubSectorDetailsJson> form3cebSubSectorDetails { get; set; }
            /// <summary>
            /// Nested one level deeper, so outside code refers to it as
            /// Form3CEBMainJson.form3cebSectorDetailsJson.form3cebSubSectorDetailsJson. sector and
            /// subSector are each dropped when null or "", so a row with neither set is written as
            /// {}.
            /// </summary>
            public class form3cebSubSectorDetailsJson
            {
                public string sector { get; set; }
                public bool ShouldSerializesector()
                {
                    if (String.IsNullOrEmpty(this.sector)) return false; else return true;
                }
                public string subSector { get; set; }
                public bool ShouldSerializesubSector()
                {
                    if (String.IsNullOrEmpty(this.subSector)) return false; else return true;
                }
            }
        }

        /// <summary>
        /// Three strings with no serialization rules: each is always written, and null values come
        /// out as null.
        /// </summary>
        public class Form3cebentrpdetailsJson
        {
            public string entrpName { get; set; }
            public string relnNature { get; set; }
            public string businessDesc { get; set; }
        }
        /// <summary>
        /// Each member here uses a different omission rule. identifierName is dropped only when
        /// null, identifierPAN when null or "". identifierNameNo, tranDesc and observations are
        /// always written. identifierType is an int and appears as 0 when unset.
        /// </summary>
        public class form3cebTranTangibleDetailsJson
        {
            public string entrpName { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string identifierName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierNameNo { get; set; }
            /// <summary>
            /// The address has no null rule, so a row without one writes
            /// "form3cebTranTangibleAddress": null. When an address is present, the shared
            /// form3cebAddressJson drops its zero codes and empty foreign strings.
            /// </summary>
            public form3cebAddressJson form3cebTranTangibleAddress { get; set; }
            public string tranDesc { get; set; }
            public string tranNature { get; set; }
            public string noOfUnits { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }



        }

        /// <summary>
        /// Same columns as form3cebTranTangibleDetailsJson, with two rule changes. observations is
        /// dropped when null or "", and identifierName has no rule, so a null name is written. The
        /// address sits under the key form3cebDomEntrpAddress and uses the shared
        /// form3cebAddressJson type.
        /// </summary>
        public class form3cebTranTangibleDetailsBJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebDomEntrpAddress { get; set; }
            public string tranDesc { get; set; }
            public string tranNature { get; set; }
            public string noOfUnits { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            public bool ShouldSerializeobservations()
            {
                if (String.IsNullOrEmpty(this.observations)) return false; else return true;
            }
            /// <summary>
            /// Address shape with an int pincode that is dropped only when 0. postOffice, locality,
            /// district and state have no ShouldSerialize method here, so they are written as 0
            /// when unset, unlike in form3cebAddressJson. country is long and always written.
            /// </summary>
            public class form3cebDomEntrpAddressJson
            {
                public long country { get; set; }
                public string addrLine1 { get; set; }
                public string addrLine2 { get; set; }
                public int pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (this.pincode != 0) return true; else return false;
                }
                public int postOffice { get; set; }
                public int locality { get; set; }
                public int district { get; set; }
                public int state { get; set; }
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
                }
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
                }
            }
        }
        /// <summary>
        /// Same row columns again. observations is always written, null included, and the address
        /// is keyed form3cebTranTangibleAddressC.
        /// </summary>
        public class form3cebTranTangibleDetailsCJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranTangibleAddressC { get; set; }
            public string tranDesc { get; set; }
            public string tranNature { get; set; }
            public string noOfUnits { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            /// <summary>
            /// pincode is a string in this shape, so its test is String.IsNullOrEmpty rather than a
            /// zero check: "" is dropped but "0" is written. The int code fields have no rule and
            /// appear as 0 when unset.
            /// </summary>
            public class form3cebTranTangibleAddressCJson
            {
                public long country { get; set; }
                public string addrLine1 { get; set; }
                public string addrLine2 { get; set; }
                public string pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (String.IsNullOrEmpty(this.pincode)) return false; else return true;
                }
                public int postOffice { get; set; }
                public int locality { get; set; }
                public int district { get; set; }
                public int state { get; set; }
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
                }
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
                }
            }
        }
        /// <summary>
        /// Intangible row, without noOfUnits or relnNature. Its address property starts with a
        /// capital F, and with the default resolver that casing carries into the key
        /// Form3cebTranIntangibleAddress.
        /// </summary>
        public class form3cebTranIntangibleDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson Form3cebTranIntangibleAddress { get; set; }
            public string tranDesc { get; set; }
            public string tranNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            /// <summary>
            /// pincode is long here and is dropped only at exactly 0, so a negative value is still
            /// written. The other numeric codes are always written.
            /// </summary>
            public class Form3cebTranIntangibleAddressJson
            {
                public long country { get; set; }
                public string addrLine1 { get; set; }
                public string addrLine2 { get; set; }
                public long pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (this.pincode != 0) return true; else return false;
                }
                public int postOffice { get; set; }
                public int locality { get; set; }
                public int district { get; set; }
                public int state { get; set; }
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
                }
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
                }
            }
        }
        /// <summary>
        /// identifierPAN has no ShouldSerialize method in this row, so null or "" is written,
        /// whereas most other rows omit it. tranType and tranDesc1 take the place of the
        /// tranDesc/tranNature pair used elsewhere.
        /// </summary>
        public class form3cebTranServicesDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranServicesAddress { get; set; }
            public string tranType { get; set; }
            public string tranDesc1 { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            /// <summary>
            /// Same rules as the intangible address shape: long pincode is omitted only at 0, while
            /// the int codes and country are always written.
            /// </summary>
            public class form3cebTranServicesAddressJson
            {
                public long country { get; set; }
                public string addrLine1 { get; set; }
                public string addrLine2 { get; set; }
                public long pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (this.pincode != 0) return true; else return false;
                }
                public int postOffice { get; set; }
                public int locality { get; set; }
                public int district { get; set; }
                public int state { get; set; }
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
                }
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
                }
            }
        }
        /// <summary>
        /// selectedCheckbox is an int and always written, as 0 when unset. The address uses
        /// form3cebTranMoneyAddressJson rather than the shared type and is left out when null.
        /// observations is dropped only when null, so "" survives. interestRate is text and is
        /// never parsed here.
        /// </summary>
        public class Form3cebtranmoneydetailsJson
        {
            public int selectedCheckbox { get; set; }
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public form3cebTranMoneyAddressJson Form3cebTranMoneyAddress { get; set; }
            public string agrmNature { get; set; }
            public string tranCurrency { get; set; }
            public string lendBorrow { get; set; }
            public string interestRate { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string observations { get; set; }


        }
        /// <summary>
        /// Field for field, the same rules as form3cebAddressJson. Each numeric code is omitted at
        /// 0, each foreign string at null or "", and only country, addrLine1 and addrLine2 are
        /// always written.
        /// </summary>
        public class form3cebTranMoneyAddressJson
        {
            public long country { get; set; }
            public string addrLine1 { get; set; }
            public string addrLine2 { get; set; }
            public int pincode { get; set; }
            public bool ShouldSerializepincode()
            {
                if (this.pincode != 0) return true; else return false;
            }
            public int postOffice { get; set; }
            public bool ShouldSerializepostOffice()
            {
                if (this.postOffice != 0) return true; else return false;
            }
            public int locality { get; set; }
            public bool ShouldSerializelocality()
            {
                if (this.locality != 0) return true; else return false;
            }
            public int district { get; set; }
            public bool ShouldSerializedistrict()
            {
                if (this.district != 0) return true; else return false;
            }
            public int state { get; set; }
            public bool ShouldSerializestate()
            {
                if (this.state != 0) return true; else return false;
            }
            public string zipcode { get; set; }
            public bool ShouldSerializezipcode()
            {
                if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
            }
            public string foreignPostOffice { get; set; }
            public bool ShouldSerializeforeignPostOffice()
            {
                if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
            }
            public string foreignLocality { get; set; }
            public bool ShouldSerializeforeignLocality()
            {
                if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
            }
            public string foreignDistrict { get; set; }
            public bool ShouldSerializeforeignDistrict()
            {
                if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
            }
            public string foreignState { get; set; }
            public bool ShouldSerializeforeignState()
            {
                if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
            }
        }
        /// <summary>
        /// Guarantee row carrying a single long amount in place of the amtAsPerBooks/amtAsComputed
        /// pair. amount is always written and is 0 when unset. chargeType is free text.
        /// </summary>
        public class form3cebTranGuaranteeDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranGuaranteeAddress { get; set; }
            public string agrmNature { get; set; }
            public string tranCurrency { get; set; }
            public string chargeType { get; set; }
            public long amount { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }


        }
        /// <summary>
        /// Same member list and rules as form3cebTranGuaranteeDetailsJson: identifierPAN is dropped
        /// when null or "", and amount is always written.
        /// </summary>
        public class form3cebTranMrktSecuritiesDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranMrktSecuritiesAddress { get; set; }
            public string agrmNature { get; set; }
            public string tranCurrency { get; set; }
            public string chargeType { get; set; }
            public long amount { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }

        }
        /// <summary>
        /// Uses agreementDesc as its description column. Both amounts are long and always written;
        /// observations is written even when null.
        /// </summary>
        public class form3cebTranMutualAgreemntDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranMutualAgreemntAddress { get; set; }
            public string agreementDesc { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
        }
        /// <summary>
        /// Has no amount members. tranNature, agreement and terms are free strings, each written as
        /// given, null included.
        /// </summary>
        public class form3cebTranBusinessDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson Form3cebTranBusinessAddress { get; set; }
            public string tranNature { get; set; }
            public string agreement { get; set; }
            public string terms { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }


        }
        /// <summary>
        /// Same amount pair and rules as the mutual-agreement row, with tranDesc as the description
        /// column.
        /// </summary>
        public class form3cebTranBearOnAssetDetailsJson
        {
            public string entrpName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranBearOnAssetAddress { get; set; }
            public string tranDesc { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }


        }
        /// <summary>
        /// Its first column is personName, not entrpName, and that name becomes the JSON key. Code
        /// filling rows generically by entrpName must set this one separately.
        /// </summary>
        public class form3cebTranPriorAgreemntDetailsJson
        {
            public string personName { get; set; }
            public int identifierType { get; set; }
            public string identifierPAN { get; set; }
            public bool ShouldSerializeidentifierPAN()
            {
                if (String.IsNullOrEmpty(this.identifierPAN)) return false; else return true;
            }
            public string identifierNumber { get; set; }
            public string identifierName { get; set; }
            public string identifierNameNo { get; set; }
            public form3cebAddressJson form3cebTranPriorAgreemntAddress { get; set; }
            public string tranDesc { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }


        }
        /// <summary>
        /// No member here has a rule, so everything is written. A null aadhaar is written as null
        /// here, while the root drops it, and a null identifierPAN is written as well. The address
        /// is keyed form3cebTranAcquireGoodsAddress.
        /// </summary>
        public class form3cebTranExpenditueDetailsJson
        {
            public string name { get; set; }
            public string identifierPAN { get; set; }
            public string aadhaar { get; set; }
            public form3cebAddressJson form3cebTranAcquireGoodsAddress { get; set; }
            public string relnNature { get; set; }
            public string businessDesc { get; set; }

        }
        /// <summary>
        /// Has no identifier or address members. The A and B variants declare the same members, so
        /// a row moves between the two lists by copying values. Amounts are always written and
        /// observations is written even when null.
        /// </summary>
        public class form3cebTranAcquireGoodsDetailsJson
        {
            public string name { get; set; }
            public string detailsTrnfr { get; set; }
            public string goodsDesc { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }

        }
        /// <summary>
        /// Same members and rules as form3cebTranAcquireGoodsDetailsJson; only the list it belongs
        /// to on the root differs.
        /// </summary>
        public class form3cebTranAcquireGoodsDetailsBJson
        {
            public string name { get; set; }
            public string detailsTrnfr { get; set; }
            public string goodsDesc { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }

        }
        /// <summary>
        /// Shares its shape with the domestic-transaction and person-business rows. Only
        /// observations is dropped, when null or "".
        /// </summary>
        public class form3cebDomEntrpDetailsJson
        {
            public string entrpName { get; set; }
            public string descType { get; set; }
            public string businessDesc { get; set; }
            public string quantity { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            public bool ShouldSerializeobservations()
            {
                if (String.IsNullOrEmpty(this.observations)) return false; else return true;
            }
        }
        /// <summary>
        /// Identical member list and rule to form3cebDomEntrpDetailsJson; the root keeps it in
        /// form3cebPersonBusinessDetails.
        /// </summary>
        public class form3cebPersonBusinessDetailsJson
        {
            public string entrpName { get; set; }
            public string descType { get; set; }
            public string businessDesc { get; set; }
            public string quantity { get; set; }
            public string relnNature { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            public bool ShouldSerializeobservations()
            {
                if (String.IsNullOrEmpty(this.observations)) return false; else return true;
            }
        }
        /// <summary>
        /// Other-transaction row. Amounts are always written, and observations is omitted when null
        /// or "".
        /// </summary>
        public class form3cebTranOtherDetailsJson
        {
            public string entrpName { get; set; }
            public string tranDesc { get; set; }
            public string amtType { get; set; }
            public long amtAsPerBooks { get; set; }
            public long amtAsComputed { get; set; }
            public string methodUsed { get; set; }
            public string observations { get; set; }
            public bool ShouldSerializeobservations()
            {
                if (String.IsNullOrEmpty(this.observations)) return false; else return true;
            }
        }
        /// <summary>
        /// Wraps one string, so each list element is written as {"observations": ...}. The string
        /// has no rule, so a null value appears as null.
        /// </summary>
        public class Form3cebobservationsJson
        {
            public string observations { get; set; }
        }


        /// <summary>
        /// Address type shared by most row classes. Example: country = 1, addrLine1 = "A", state =
        /// 0, zipcode = "" serializes as {"country":1,"addrLine1":"A","addrLine2":null}. pincode,
        /// postOffice, locality, district and state are dropped at 0, zipcode and the foreign
        /// strings at null or "", and addrLine2 has no rule.
        /// </summary>
        public class form3cebAddressJson
        {
            public long country { get; set; }
            public string addrLine1 { get; set; }
            public string addrLine2 { get; set; }
            public int pincode { get; set; }
            /// <summary>
            /// The test is != 0, so only zero is skipped; a negative int passes and is written.
            /// </summary>
            public bool ShouldSerializepincode()
            {
                if (this.pincode != 0) return true; else return false;
            }
            public int postOffice { get; set; }
            public bool ShouldSerializepostOffice()
            {
                if (this.postOffice != 0) return true; else return false;
            }
            public int locality { get; set; }
            public bool ShouldSerializelocality()
            {
                if (this.locality != 0) return true; else return false;
            }
            public int district { get; set; }
            public bool ShouldSerializedistrict()
            {
                if (this.district != 0) return true; else return false;
            }
            public int state { get; set; }
            public bool ShouldSerializestate()
            {
                if (this.state != 0) return true; else return false;
            }
            public string zipcode { get; set; }
            public bool ShouldSerializezipcode()
            {
                if (String.IsNullOrEmpty(this.zipcode)) return false; else return true;
            }
            public string foreignPostOffice { get; set; }
            public bool ShouldSerializeforeignPostOffice()
            {
                if (String.IsNullOrEmpty(this.foreignPostOffice)) return false; else return true;
            }
            public string foreignLocality { get; set; }
            public bool ShouldSerializeforeignLocality()
            {
                if (String.IsNullOrEmpty(this.foreignLocality)) return false; else return true;
            }
            public string foreignDistrict { get; set; }
            public bool ShouldSerializeforeignDistrict()
            {
                if (String.IsNullOrEmpty(this.foreignDistrict)) return false; else return true;
            }
            public string foreignState { get; set; }
            public bool ShouldSerializeforeignState()
            {
                if (String.IsNullOrEmpty(this.foreignState)) return false; else return true;
            }
        }
        /// <summary>
        /// Five strings written as given, null included. JSONCreationDate and SWVersionNo are text,
        /// so no date or version format is imposed here.
        /// </summary>
        public class CreationinfoJson
        {
            public string SWVersionNo { get; set; }
            public string SWCreatedBy { get; set; }
            public string JSONCreatedBy { get; set; }
            public string JSONCreationDate { get; set; }
            public string IntermediaryCity { get; set; }
        }
        /// <summary>
        /// Two version strings with no rules or checks; whatever text the caller sets is written.
        /// </summary>
        public class Form_DetailsJson
        {
            public string schemaVersion { get; set; }
            public string formVersion { get; set; }
        }

    }
}
