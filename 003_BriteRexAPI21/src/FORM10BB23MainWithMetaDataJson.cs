/*
 * Defines the object graph that Json.NET reads and writes for one filing: a metadata block with
 * preset defaults, and a data block whose strings, long amounts and lists of row classes map onto
 * JSON keys with the same names as the properties. No logic runs here apart from conditional
 * output. A property marked NullValueHandling.Ignore drops out when null. Each ShouldSerializeX
 * method, which Json.NET finds by its name, drops X when it returns false, and this is how empty
 * strings and zero integer codes are kept out of the written JSON. Several address classes repeat
 * the same rule set, so a change to one address shape usually has to be made in the others too. On
 * reading, the ShouldSerialize methods play no part, and a key missing from the input leaves the
 * C# default or initializer value in place.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the document. Its two properties become the top-level keys "metadata" and "data",
    /// named exactly as the properties because no JsonProperty attribute renames them.
    /// </summary>
    public class FORM10BB23MainWithMetaDataJson
    {
        /// <summary>
        /// Has no null attribute, so a null metadata follows the null setting of the serializer in
        /// use rather than being dropped by this class.
        /// </summary>
        public MetadataJson metadata { get; set; }
        /// <summary>
        /// Initializers give a new instance a value for every field except refYear, which starts at
        /// 0 and has to be set by the caller. When reading, Json.NET assigns only the keys it
        /// finds, so a key absent from the input keeps its initializer value.
        /// </summary>
        public class MetadataJson
        {
            /// <summary>
            /// A plain int with no omission rule, so an unassigned year is written as 0.
            /// </summary>
            public int refYear { get; set; }
            /// <summary>
            /// The preset stands unless the caller overwrites it. A JSON null read into this
            /// property replaces the preset with null, because no null handling is declared here.
            /// </summary>
            public string filingType { get; set; } = "O";
            public string refYearType { get; set; } = "AY";
            /// <summary>
            /// Written even when it is 0, because nothing in this class suppresses a zero int.
            /// </summary>
            public int financialQtr { get; set; } = 0;
            /// <summary>
            /// Preset form name that goes out with every new instance unless it is reassigned.
            /// </summary>
            public string formName { get; set; } = "F10BB-NEW";
        }
        /// <summary>
        /// With NullValueHandling.Ignore, a null data property is left out on write. On read, a
        /// JSON null does not overwrite whatever the property already holds.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public Form10BB23MainJson data { get; set; }
        /// <summary>
        /// Flat record of the form's fields. Most members are serialized as they stand, and only
        /// those with a null attribute or a ShouldSerialize method can be absent from the output.
        /// </summary>
        public class Form10BB23MainJson
        {
            /// <summary>
            /// Omitted from the output when no creation block has been attached.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CreationinfoJson CreationInfo { get; set; }
            /// <summary>
            /// The first four strings have no defaults, so they start null and follow the
            /// serializer's null setting. Only IntermediaryCity starts with a value.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Preset to "Delhi", so output carries this city unless the caller assigns another
                /// string. Assigning null removes the preset, and the key then follows the
                /// serializer's null setting.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Left out when null, like CreationInfo.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Form_DetailsJson Form_Details { get; set; }
            /// <summary>
            /// Two strings with no defaults and no omission rules. Both are written as they stand
            /// once the block exists.
            /// </summary>
            public class Form_DetailsJson
            {
                public string schemaVersion { get; set; }
                public string formVersion { get; set; }
            }
            /// <summary>
            /// These strings carry no omission rule. An unassigned one is emitted according to the
            /// serializer's null setting, and an empty one is written as "". This differs from the
            /// later fields guarded by ShouldSerialize.
            /// </summary>
            public string form10bbnewIorWeVal { get; set; }
            public string form10bbnewFullName { get; set; }
            public string form10bbnewDate { get; set; }
            public string form10bbnewIorWeAutoFill { get; set; }
            public string form10bbnewMyorOurAutoFill { get; set; }
            public string form10bbnewAutoFillA { get; set; }
            public string form10bbnewAutoFillB { get; set; }
           
            /// <summary>
            /// No null attribute, so a null list follows the serializer's null setting, while an
            /// empty list is written as [].
            /// </summary>
            public List<form10bbnewReportActChildJson> form10bbnewReportActChild { get; set; }
            /// <summary>
            /// selectedCheckbox is a long and so can never be null: every row writes it, 0
            /// included. The same member recurs in most of the row classes below.
            /// </summary>
            public class form10bbnewReportActChildJson
            {
                public string form10bbnewObesrvation { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Further unguarded strings, written whatever they hold.
            /// </summary>
            public string form10bbnewAutoFillC { get; set; }
            public string form10bbnewBalSheet { get; set; }
            public string form10bbnewDatePrefill { get; set; }
            public string form10bbnewDatePrefill1 { get; set; }
            /// <summary>
            /// Same rules as form10bbnewReportActChild: no null attribute on the list, and a long
            /// selectedCheckbox that every row always writes.
            /// </summary>
            public List<form10bbnewReportActObservationJson> form10bbnewReportActObservation { get; set; }
            public class form10bbnewReportActObservationJson
            {
                public string form10bbnewObsQualifctn { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Accountant and place details are plain strings with no omission rule, so they always
            /// produce keys.
            /// </summary>
            public string form10bbnewAccountantName { get; set; }
            public string form10bbnewMembNumber { get; set; }
            public string form10bbnewFirmRegNumber { get; set; }
            public string form10bbnewAddress { get; set; }
            public string form10bbnewPlace { get; set; }
            /// <summary>
            /// Dropped from the output when null. An empty string is still written as "", since no
            /// ShouldSerialize method guards it.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewIpAddress { get; set; }
            public string form10bbnewInputDate { get; set; }

            /// <summary>
            /// Auditee identification strings, always written in whatever form the serializer gives
            /// a null.
            /// </summary>
            public string form10bbnewAuditeePan { get; set; }
            public string form10bbnewAuditeeName { get; set; }
            public string form10bbnewAssessmentYear { get; set; }
            public string form10bbnewAnxDate { get; set; }
            public string form10bbnewAnxAddress { get; set; }
            /// <summary>
            /// Unlike form10bbnewAddressIfY just below, this string has no omission rule and always
            /// produces a key.
            /// </summary>
            public string form10bbnewAnxRadioBtn { get; set; }
            public string form10bbnewAddressIfY { get; set; }
            /// <summary>
            /// Json.NET calls this before it writes form10bbnewAddressIfY. Returning false for both
            /// null and "" keeps an empty value out of the JSON entirely, which a null attribute
            /// alone would not do.
            /// </summary>
            public bool ShouldSerializeform10bbnewAddressIfY()
            {
                // For example, "abc" returns true and the key is written, while null or "" returns
                // false and the key is absent. On reading, this method is not consulted.
                if (string.IsNullOrEmpty(form10bbnewAddressIfY)) return false; else return true;
            }
            /// <summary>
            /// The whole address object is left out only when the reference is null. An instance
            /// with every member empty is still written, as {}.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public form10bbnewAnnexureAddressJson form10bbnewAnnexureAddress { get; set; }
            /// <summary>
            /// Every member here is guarded: the ints by a non-zero test and the strings by a
            /// non-empty test. A fresh instance therefore serializes as {}, and only the members
            /// that are actually set appear.
            /// </summary>
            public class form10bbnewAnnexureAddressJson
            {
                public int country { get; set; }
                /// <summary>
                /// Zero is treated as "no value": country 0 omits the key, and country 5 writes
                /// "country": 5.
                /// </summary>
                public bool ShouldSerializecountry()
                {
                    if (country != 0) return true; else return false;
                }
                /// <summary>
                /// Guarded here, unlike the 9a, 9b and person-referred address classes, where
                /// addrLine1 and country have no ShouldSerialize method and are always written.
                /// </summary>
                public string addrLine1 { get; set; }
                public bool ShouldSerializeaddrLine1()
                {
                    if (string.IsNullOrEmpty(addrLine1)) return false; else return true;
                }
                public string addrLine2 { get; set; }
                public bool ShouldSerializeaddrLine2()
                {
                    if (string.IsNullOrEmpty(addrLine2)) return false; else return true;
                }
                /// <summary>
                /// A pincode of 0 drops the key. Because the type is int, leading zeros cannot be
                /// kept, and an incoming number beyond int's range of 2147483647 cannot be read
                /// into it.
                /// </summary>
                public int pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (pincode != 0) return true; else return false;
                }
                /// <summary>
                /// postOffice, locality, district and state are numeric codes, each dropped at 0 by
                /// its own method. The matching name strings exist only in the 9a, 9b and
                /// person-referred address classes, not here.
                /// </summary>
                public int postOffice { get; set; }
                public bool ShouldSerializepostOffice()
                {
                    if (postOffice != 0) return true; else return false;
                }
                public int locality { get; set; }
                public bool ShouldSerializelocality()
                {
                    if (locality != 0) return true; else return false;
                }
                public int district { get; set; }
                public bool ShouldSerializedistrict()
                {
                    if (district != 0) return true; else return false;
                }
                public int state { get; set; }
                public bool ShouldSerializestate()
                {
                    if (state != 0) return true; else return false;
                }
                /// <summary>
                /// zipcode is a string while pincode is an int. The two are guarded independently,
                /// so both, one or neither may appear in the output.
                /// </summary>
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (string.IsNullOrEmpty(zipcode)) return false; else return true;
                }
                /// <summary>
                /// The foreign* strings follow the same non-empty rule. Nothing here stops them
                /// from being written alongside the numeric codes above.
                /// </summary>
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (string.IsNullOrEmpty(foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (string.IsNullOrEmpty(foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (string.IsNullOrEmpty(foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (string.IsNullOrEmpty(foreignState)) return false; else return true;
                }
            }
            /// <summary>
            /// Always written. Only form10bbnewIfYesSpecify, just below, can be suppressed.
            /// </summary>
            public string form10bbnewAuditeeType { get; set; }
            public string form10bbnewIfYesSpecify { get; set; }
            /// <summary>
            /// Same rule as the other string guards: null and "" both leave the key out, and any
            /// other text is written.
            /// </summary>
            public bool ShouldSerializeform10bbnewIfYesSpecify()
            {
                if (string.IsNullOrEmpty(form10bbnewIfYesSpecify)) return false; else return true;
            }


            /// <summary>
            /// Plain string with no omission rule.
            /// </summary>
            public string form10bbnewAnxRadioBtnA { get; set; }

            /// <summary>
            /// Written whatever it holds, even when the list below is null and left out. Nothing in
            /// this class keeps the two in step.
            /// </summary>
            public string form10bbnewDetailsOfAuthor9aCSV { get; set; }
            /// <summary>
            /// The list is dropped when null. An empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bbnewDetailsOfAuthor9aJson> form10bbnewDetailsOfAuthor9a { get; set; }
            /// <summary>
            /// Almost every member is null-ignored, so a row written with only a name set carries
            /// few keys. The long members are value types, however, and are always written.
            /// </summary>
            public class form10bbnewDetailsOfAuthor9aJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAuthName9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewRelation9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewIfOther9a { get; set; }
                /// <summary>
                /// A long is never null, so this key is always present, with 0 when unset. The type
                /// holds whole numbers only.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long form10bbnewPercentage9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewPanorAadhar9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewIdCode9aY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewIdCode9aN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewUIN9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAddress9a { get; set; }
                /// <summary>
                /// No null attribute, so it follows the serializer's null setting, unlike the
                /// neighbouring members.
                /// </summary>
                public string form10bbnewAnyChange9a { get; set; }
                public string form10bbnewChangeIfY { get; set; }
                /// <summary>
                /// Drops form10bbnewChangeIfY when it is null or "". The matching member in the 9b
                /// rows has only a null attribute, so an empty string does go out there.
                /// </summary>
                public bool ShouldSerializeform10bbnewChangeIfY()
                {
                    if (string.IsNullOrEmpty(form10bbnewChangeIfY)) return false; else return true;
                }
                /// <summary>
                /// Always written despite the attribute, because a long has no null value. For
                /// example, 0 is written as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long selectedCheckbox { get; set; }
                /// <summary>
                /// Plain null-ignored strings, written whenever they hold any value, including "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew2a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew3a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew5a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew6a { get; set; }
                /// <summary>
                /// PAN and Aadhaar are held as separate strings, each omitted only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewpan9a { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewaadhaar9a { get; set; }
                /// <summary>
                /// The nested address is omitted when null. Once set, its own guards decide which
                /// members appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public form10bbnewDetailsOfAuthAddress9aJson form10bbnewDetailsOfAuthAddress9a { get; set; }
                /// <summary>
                /// Differs from the annexure address: country and addrLine1 have no ShouldSerialize
                /// method, so they are always written (country as 0 when unset). It also adds name
                /// strings next to the numeric codes.
                /// </summary>
                public class form10bbnewDetailsOfAuthAddress9aJson
                {
                    /// <summary>
                    /// Always written, 0 included, since no method guards it in this class.
                    /// </summary>
                    public int country { get; set; }
                    public string addrLine1 { get; set; }
                    public string addrLine2 { get; set; }
                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false; else return true;
                    }
                    /// <summary>
                    /// Dropped at 0, as in the other address classes.
                    /// </summary>
                    public int pincode { get; set; }
                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true; else return false;
                    }
                    public int postOffice { get; set; }
                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true; else return false;
                    }
                    public int locality { get; set; }
                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true; else return false;
                    }
                    public int district { get; set; }
                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true; else return false;
                    }
                    public int state { get; set; }
                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Each name string is guarded separately from its code. For example,
                    /// postOffice 3 with a null postOfficeName writes only "postOffice": 3.
                    /// </summary>
                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false; else return true;
                    }
                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false; else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false; else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false; else return true;
                    }
                    /// <summary>
                    /// Written only when it is non-empty, independent of pincode.
                    /// </summary>
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false; else return true;
                    }
                    /// <summary>
                    /// The foreign* strings are dropped when null or "", like the name strings
                    /// above.
                    /// </summary>
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false; else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false; else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false; else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false; else return true;
                    }
                }
            }

            /// <summary>
            /// Written as it stands and not tied to the list below by any code here.
            /// </summary>
            public string form10bbnewDetailsOfAuthor9bCSV { get; set; }
            /// <summary>
            /// Left out when null, matching the 9a list.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bbnewDetailsOfAuthor9bJson> form10bbnewDetailsOfAuthor9b { get; set; }
            /// <summary>
            /// Every member carries NullValueHandling.Ignore, and the class has no ShouldSerialize
            /// methods of its own. Strings drop out when null, but an empty string is still written
            /// as "".
            /// </summary>
            public class form10bbnewDetailsOfAuthor9bJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAuthPerson9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewcheckPanAadhar9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewIdCodeY9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewIdCodeN9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewChckUIN9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAdress9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewUserInput9b { get; set; }
                /// <summary>
                /// Always written because it is a long; an unset value goes out as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long form10bbnewPercentge9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAnyChange9b { get; set; }
                /// <summary>
                /// Only null is suppressed here, so "" is written, unlike form10bbnewChangeIfY in
                /// the 9a rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewChangeIfY9b { get; set; }
                /// <summary>
                /// Always present on every 9b row, whatever its value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long selectedCheckbox { get; set; }
                /// <summary>
                /// Null-ignored strings, written whenever they hold any value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew10b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnew11b { get; set; }
                /// <summary>
                /// PAN and Aadhaar are held separately, each omitted only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewpan9b { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewaadhaar9b { get; set; }
                /// <summary>
                /// Same shape and rules as the 9a address class. It is declared ahead of the
                /// property that uses it, which makes no difference to serialization.
                /// </summary>
                public class form10bbnewDetailsOfAuthAddress9bJson
                {
                    /// <summary>
                    /// country and addrLine1 are unguarded, so they are written even when 0 or
                    /// null-by-setting.
                    /// </summary>
                    public int country { get; set; }
                    public string addrLine1 { get; set; }
                    public string addrLine2 { get; set; }
                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false; else return true;
                    }
                    /// <summary>
                    /// Omitted at 0; any other int is written as is.
                    /// </summary>
                    public int pincode { get; set; }
                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true; else return false;
                    }
                    public int postOffice { get; set; }
                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true; else return false;
                    }
                    public int locality { get; set; }
                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true; else return false;
                    }
                    public int district { get; set; }
                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true; else return false;
                    }
                    public int state { get; set; }
                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Name strings are dropped when null or "", independent of their numeric
                    /// codes.
                    /// </summary>
                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false; else return true;
                    }
                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false; else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false; else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false; else return true;
                    }
                    /// <summary>
                    /// Guarded separately from pincode, so the output may carry either, both or
                    /// neither.
                    /// </summary>
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false; else return true;
                    }
                    /// <summary>
                    /// The foreign* strings use the same non-empty rule as the rest of this class.
                    /// </summary>
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false; else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false; else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false; else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false; else return true;
                    }
                }
                /// <summary>
                /// The nested address is omitted when null. Once set, its members follow the guards
                /// above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public form10bbnewDetailsOfAuthAddress9bJson form10bbnewDetailsOfAuthAddress9b { get; set; }
            }
            /// <summary>
            /// No null attribute, so it follows the serializer's setting, while its -IfY partner
            /// just below drops out when null.
            /// </summary>
            public string form10bbnewAuditeeBtn { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAuditeeBtnIfY { get; set; }
            /// <summary>
            /// The A variants are both null-ignored.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAuditeeBtnA { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAuditeeBtnIfYA { get; set; }
            /// <summary>
            /// Unlike form10bbnewAuditeeBtnA, this has no null attribute, so it follows the
            /// serializer's setting. Its -IfYB partner is null-ignored.
            /// </summary>
            public string form10bbnewAuditeeBtnB { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAuditeeBtnIfYB { get; set; }
            /// <summary>
            /// Dropped when null; an empty string is still written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAddress11a { get; set; }
            /// <summary>
            /// The whole address is omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public form10bbnewCommenceActAddress11aJson form10bbnewCommenceActAddress11a { get; set; }
            /// <summary>
            /// Same fully guarded shape as the annexure address: each member is omitted at null, ""
            /// or 0, and there are no name strings. A fresh instance writes {}.
            /// </summary>
            public class form10bbnewCommenceActAddress11aJson
            {
                /// <summary>
                /// country 0 is omitted; any non-zero code is written.
                /// </summary>
                public int country { get; set; }
                public bool ShouldSerializecountry()
                {
                    if (country != 0) return true; else return false;
                }
                /// <summary>
                /// Unlike the 9a and 9b addresses, addrLine1 here is guarded and can be absent.
                /// </summary>
                public string addrLine1 { get; set; }
                public bool ShouldSerializeaddrLine1()
                {
                    if (string.IsNullOrEmpty(addrLine1)) return false; else return true;
                }
                public string addrLine2 { get; set; }
                public bool ShouldSerializeaddrLine2()
                {
                    if (string.IsNullOrEmpty(addrLine2)) return false; else return true;
                }
                /// <summary>
                /// Each int code below is omitted at 0 by its own method.
                /// </summary>
                public int pincode { get; set; }
                public bool ShouldSerializepincode()
                {
                    if (pincode != 0) return true; else return false;
                }
                public int postOffice { get; set; }
                public bool ShouldSerializepostOffice()
                {
                    if (postOffice != 0) return true; else return false;
                }
                public int locality { get; set; }
                public bool ShouldSerializelocality()
                {
                    if (locality != 0) return true; else return false;
                }
                public int district { get; set; }
                public bool ShouldSerializedistrict()
                {
                    if (district != 0) return true; else return false;
                }
                public int state { get; set; }
                public bool ShouldSerializestate()
                {
                    if (state != 0) return true; else return false;
                }
                /// <summary>
                /// Guarded separately from pincode.
                /// </summary>
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (string.IsNullOrEmpty(zipcode)) return false; else return true;
                }
                /// <summary>
                /// Foreign strings are omitted when null or "".
                /// </summary>
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (string.IsNullOrEmpty(foreignPostOffice)) return false; else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (string.IsNullOrEmpty(foreignLocality)) return false; else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (string.IsNullOrEmpty(foreignDistrict)) return false; else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (string.IsNullOrEmpty(foreignState)) return false; else return true;
                }
            }

            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDate11b { get; set; }
            /// <summary>
            /// Unguarded, so always written.
            /// </summary>
            public string form10bbnewRadioBtn11c { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDate11bc { get; set; }
            /// <summary>
            /// Unguarded, so always written.
            /// </summary>
            public string form10bbnewRadioBtn12 { get; set; }

            /// <summary>
            /// All of these amounts are long with no omission rule, so every one is written, 0
            /// included. They hold whole numbers only, and an incoming value outside the long range
            /// cannot be read.
            /// </summary>
            public long form10bbnewSumTot { get; set; }
            public long form10bbnewDonation { get; set; }
            public long form10bbnewTotVol { get; set; }
            public long form10bbnewForeignCt { get; set; }
            public long form10bbnewVolCt { get; set; }
            public long form10bbnewAnnoDonation { get; set; }
            public long form10bbnewApplAmount { get; set; }
            public long form10bbnewVolCtAmount { get; set; }
            public long form10bbnewIcomeAmount { get; set; }
            public long form10bbnewTotIncomeAmt { get; set; }
            public long form10bbnewApplTotAmtA { get; set; }
            public long form10bbnewApplPrevYearAmtA { get; set; }
            public long form10bbnewApplActualAmtA { get; set; }
            public long form10bbnewApplTotalAmount { get; set; }
            public long form10bbnewApplInvAmount { get; set; }
            public long form10bbnewApplRepayAmount { get; set; }
            public long form10bbnewApplDisAmount { get; set; }
            /// <summary>
            /// Omitted when null, independent of whether the list below is set.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewApplCSV { get; set; }
            /// <summary>
            /// No null attribute, so a null list follows the serializer's null setting.
            /// </summary>
            public List<form10bbnewApplicationOfIncomeAJson> form10bbnewApplicationOfIncomeA { get; set; }
            /// <summary>
            /// Each row writes every member except the Aadhaar string, which can drop out when
            /// null.
            /// </summary>
            public class form10bbnewApplicationOfIncomeAJson
            {
                public string form10bbnewAplIncPayDate { get; set; }
                public long form10bbnewAplIncAmount { get; set; }
                public string form10bbnewAplIncNaturePay { get; set; }
                public string form10bbnewAplIncPayeeName { get; set; }
                public string form10bbnewAplIncPayeePan { get; set; }
                /// <summary>
                /// Only the Aadhaar key drops out when null. The PAN and other strings in the row
                /// follow the serializer's null setting.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAplIncPayeeAadhar { get; set; }
                public string form10bbnewAplIncPayeeAddress { get; set; }
                public long selectedCheckbox { get; set; }
            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewApplCSVB { get; set; }
            public List<form10bbnewApplicationOfIncomeBJson> form10bbnewApplicationOfIncomeB { get; set; }
            /// <summary>
            /// Same layout as the A rows, with B-suffixed keys plus two extra long amounts that are
            /// always written.
            /// </summary>
            public class form10bbnewApplicationOfIncomeBJson
            {
                public string form10bbnewAplIncPayDateB { get; set; }
                public long form10bbnewAplIncAmountB { get; set; }
                public string form10bbnewAplIncNaturePayB { get; set; }
                public string form10bbnewAplIncPayeeNameB { get; set; }
                public string form10bbnewAplIncPayeePanB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAplIncPayeeAadharB { get; set; }
                public string form10bbnewAplIncPayeeAddressB { get; set; }
                /// <summary>
                /// Both amounts are longs, so each row carries them, 0 included.
                /// </summary>
                public long form10bbnewAplIncAmtDeductB { get; set; }
                public long form10bbnewAplIncAmtDepoB { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Always written as a number, unlike the null-ignored radio string that follows.
            /// </summary>
            public long form10bbnewAplIncAutoAmtB { get; set; }
            /// <summary>
            /// Omitted when null, whereas form10bbnewAplIncAmtIfYB1 below is always written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAplIncRadioBtnB { get; set; }
            public long form10bbnewAplIncAmtIfYB1 { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewApplIncCSVB1 { get; set; }
            /// <summary>
            /// No null attribute on this list.
            /// </summary>
            public List<form10bbnewApplicationOfIncomeCJson> form10bbnewApplicationOfIncomeC { get; set; }
            /// <summary>
            /// Same layout as the A rows, with C-suffixed keys.
            /// </summary>
            public class form10bbnewApplicationOfIncomeCJson
            {
                public string form10bbnewAplIncPayDateC { get; set; }
                public long form10bbnewAplIncAmountC { get; set; }
                public string form10bbnewAplIncNaturePayC { get; set; }
                public string form10bbnewAplIncPayeeNameC { get; set; }
                public string form10bbnewAplIncPayeePanC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAplIncPayeeAadharC { get; set; }
                public string form10bbnewAplIncPayeeAddressC { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Omitted when null; the long that follows is always written.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewAplIncRadioBtnC { get; set; }
            public long form10bbnewAplIncIfYAmtC { get; set; }


            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewApplIncIfYCSVC { get; set; }
            /// <summary>
            /// No null attribute on this list.
            /// </summary>
            public List<form10bbnewApplicationOfIncomeDJson> form10bbnewApplicationOfIncomeD { get; set; }
            /// <summary>
            /// JSON keys match property names exactly, so this row writes form10bbnewAplIncNatureD
            /// where rows A to C use a NaturePay name. Renaming the property would change the key.
            /// </summary>
            public class form10bbnewApplicationOfIncomeDJson
            {
                public string form10bbnewAplIncPayDateD { get; set; }
                public long form10bbnewAplIncAmountD { get; set; }
                public string form10bbnewAplIncNatureD { get; set; }
                public string form10bbnewAplIncPayeeNameD { get; set; }
                public string form10bbnewAplIncPayeePanD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewAplIncPayeeAadharD { get; set; }
                public string form10bbnewAplIncPayeeAddressD { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Eleven long amounts, A through K, all written on every serialization, 0 included.
            /// </summary>
            public long form10bbnewApplIncDonFundA { get; set; }
            public long form10bbnewApplIncDonFundB { get; set; }
            public long form10bbnewApplIncDonFundC { get; set; }
            public long form10bbnewApplIncDonFundD { get; set; }
            public long form10bbnewApplIncDonFundE { get; set; }
            public long form10bbnewApplIncDonFundF { get; set; }
            public long form10bbnewApplIncDonFundG { get; set; }
            public long form10bbnewApplIncDonFundH { get; set; }
            public long form10bbnewApplIncDonFundI { get; set; }
            public long form10bbnewApplIncDonFundJ { get; set; }
            public long form10bbnewApplIncDonFundK { get; set; }
            /// <summary>
            /// These amounts are also plain longs with no omission rule.
            /// </summary>
            public long form10bbnewTaxableAmt { get; set; }
            public long form10bbnewIncTaxableAmt { get; set; }
            public long form10bbnewAnnAmt { get; set; }
            public long form10bbnewIncomeAccAmt { get; set; }
            public long form10bbnewDeemedIncAmt { get; set; }
            public long form10bbnewEarlierInc { get; set; }
            public long form10bbnewAplCorpus { get; set; }
            public long form10bbnewBrrFund { get; set; }
            public long form10bbnewAplAnyOthr { get; set; }
            public string form10bbnewAplIfYSpecify { get; set; }
            /// <summary>
            /// Drops form10bbnewAplIfYSpecify when null or ""; for example, "text" is written.
            /// </summary>
            public bool ShouldSerializeform10bbnewAplIfYSpecify()
            {
                if (string.IsNullOrEmpty(form10bbnewAplIfYSpecify)) return false; else return true;
            }
            /// <summary>
            /// Written as it stands, whether or not the list below is set.
            /// </summary>
            public string form10bbnewPersonRefCSV { get; set; }
            public List<form10bbnewPersonsreferredDetailJson> form10bbnewPersonsreferredDetail { get; set; }
            /// <summary>
            /// Each row carries a sub-section string, a name, optional identity strings, an amount
            /// and a nested address.
            /// </summary>
            public class form10bbnewPersonsreferredDetailJson
            {
                public string form10bbnewPrsnSubSec { get; set; }
                public string form10bbnewPrsnName { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewPrsnPan { get; set; }
                /// <summary>
                /// Both guards apply. The attribute would drop only null, but this method also
                /// drops "", so a PAN is written only when it is non-empty.
                /// </summary>
                public bool ShouldSerializeform10bbnewPrsnPan()
                {
                    if (string.IsNullOrEmpty(form10bbnewPrsnPan)) return false; else return true;
                }
                /// <summary>
                /// Aadhaar and address strings are dropped only when null; "" is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewPrsnAadhar { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewPrsnAddress { get; set; }
                /// <summary>
                /// A long, so it is always written, 0 included.
                /// </summary>
                public long form10bbnewPrsnAmtIfCode2 { get; set; }
                public long selectedCheckbox { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewSubSecDesc { get; set; }
                /// <summary>
                /// No null attribute here, unlike the 9a and 9b address properties, so a null
                /// address follows the serializer's null setting.
                /// </summary>
                public form10bbnewPersonRefAddressJson form10bbnewPersonRefAddress { get; set; }
                /// <summary>
                /// Same shape as the 9a address: country and addrLine1 are always written, and the
                /// rest are guarded.
                /// </summary>
                public class form10bbnewPersonRefAddressJson
                {
                    public int country { get; set; }
                    public string addrLine1 { get; set; }
                    public string addrLine2 { get; set; }
                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false; else return true;
                    }
                    /// <summary>
                    /// Omitted at 0, like the other int codes below.
                    /// </summary>
                    public int pincode { get; set; }
                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true; else return false;
                    }
                    public int postOffice { get; set; }
                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true; else return false;
                    }
                    public int locality { get; set; }
                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true; else return false;
                    }
                    public int district { get; set; }
                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true; else return false;
                    }
                    public int state { get; set; }
                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Name strings are omitted when null or "", independent of the codes.
                    /// </summary>
                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false; else return true;
                    }
                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false; else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false; else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false; else return true;
                    }
                    /// <summary>
                    /// Guarded independently of pincode.
                    /// </summary>
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false; else return true;
                    }
                    /// <summary>
                    /// Foreign strings follow the same non-empty rule.
                    /// </summary>
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false; else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false; else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false; else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false; else return true;
                    }
                }
            }
            /// <summary>
            /// Each letter pairs a string with a long. The strings follow the serializer's null
            /// setting, and the fourteen longs from form10bbnewPrsnBtnIfY through IfYM are always
            /// written, 0 included.
            /// </summary>
            public string form10bbnewPrsnBtn { get; set; }
            public long form10bbnewPrsnBtnIfY { get; set; }
            public string form10bbnewPrsnBtnA { get; set; }
            public long form10bbnewPrsnBtnIfYA {get;set;}

            public string form10bbnewPrsnBtnB { get; set; }

            public long form10bbnewPrsnBtnIfYB { get; set; }

            public string form10bbnewPrsnBtnC { get; set; }

            public long form10bbnewPrsnBtnIfYC { get; set; }

            public string form10bbnewPrsnBtnD { get; set; }

            public long form10bbnewPrsnBtnIfYD { get; set; }

            public string form10bbnewPrsnBtnE { get; set; }

            public long form10bbnewPrsnBtnIfYE { get; set; }

            public string form10bbnewPrsnBtnF { get; set; }

            public long form10bbnewPrsnBtnIfYF { get; set; }

            public string form10bbnewPrsnBtnG { get; set; }

            public long form10bbnewPrsnBtnIfYG { get; set; }

            public string form10bbnewPrsnBtnH { get; set; }

            public long form10bbnewPrsnBtnIfYH { get; set; }

            public string form10bbnewPrsnBtnI { get; set; }

            public long form10bbnewPrsnBtnIfYI { get; set; }

            public string form10bbnewPrsnBtnJ { get; set; }

            public long form10bbnewPrsnBtnIfYJ { get; set; }

            public string form10bbnewPrsnBtnK { get; set; }

            public long form10bbnewPrsnBtnIfYK { get; set; }

            public string form10bbnewPrsnBtnL { get; set; }

            public long form10bbnewPrsnBtnIfYL { get; set; }

            public string form10bbnewPrsnBtnM { get; set; }

            public long form10bbnewPrsnBtnIfYM { get; set; }

            /// <summary>
            /// The last string in the series; it has no matching IfY amount.
            /// </summary>
            public string form10bbnewPrsnBtnN {get;set;}

            /// <summary>
            /// A string choice paired with a long amount that is always written.
            /// </summary>
            public string form10bbnewDepprBtnA { get; set; }
            public long form10bbnewDepprBtnAmtinRs { get; set; }
            public string form10bbnewDepprBtnB { get; set; }
            /// <summary>
            /// Omitted when null, independent of the list below.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDepprCSVA { get; set; }
            /// <summary>
            /// No null attribute on this list.
            /// </summary>
            public List<form10bbnewDepreciationclaimDetailJson> form10bbnewDepreciationclaimDetail { get; set; }
            /// <summary>
            /// Rows write all members, with one exception: form10bbnewDpprSecDtl1 drops out when
            /// null.
            /// </summary>
            public class form10bbnewDepreciationclaimDetailJson
            {
                public string form10bbnewDpprTan { get; set; }
                public string form10bbnewDpprSecDtl { get; set; }
                /// <summary>
                /// Unguarded string, written as it stands.
                /// </summary>
                public string form10bbnewDpprSecDtlOther { get; set; }
                /// <summary>
                /// Seven long amounts, A through G, always written on each row.
                /// </summary>
                public long form10bbnewDpprAmountA { get; set; }
                public long form10bbnewDpprAmountB { get; set; }
                public long form10bbnewDpprAmountC { get; set; }
                public long form10bbnewDpprAmountD { get; set; }
                public long form10bbnewDpprAmountE { get; set; }
                public long form10bbnewDpprAmountF { get; set; }
                public long form10bbnewDpprAmountG { get; set; }
                public long selectedCheckbox { get; set; }
                /// <summary>
                /// Only this member of the row can be omitted, and only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprSecDtl1 { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDepprCSVB { get; set; }
            public List<form10bbnewDepreciationclaimDetailAJson> form10bbnewDepreciationclaimDetailA { get; set; }
            /// <summary>
            /// Every string here is null-ignored, so a sparse row writes few keys. selectedCheckbox
            /// is a long and is always present.
            /// </summary>
            public class form10bbnewDepreciationclaimDetailAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprAtan { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprForms { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprFormsOther { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprDateA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprDateB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprRadioBtn { get; set; }
                public long selectedCheckbox { get; set; }
                /// <summary>
                /// Omitted when null, like the other strings in this row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bbnewDpprForms1 { get; set; }

            }
            /// <summary>
            /// The null attribute is made redundant by the method below, which also drops "".
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDepprBtnRadio { get; set; }
            /// <summary>
            /// Returns false for null or "", so the key is written only when it has text.
            /// </summary>
            public bool ShouldSerializeform10bbnewDepprBtnRadio()
            {
                if (string.IsNullOrEmpty(form10bbnewDepprBtnRadio)) return false; else return true;
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bbnewDepprCSVC { get; set; }
            /// <summary>
            /// No null attribute on this list.
            /// </summary>
            public List<form10bbnewDepreciationclaimDetailBJson> form10bbnewDepreciationclaimDetailB { get; set; }
            /// <summary>
            /// Every member is written: two long amounts, a TAN string, a date string and the
            /// checkbox long.
            /// </summary>
            public class form10bbnewDepreciationclaimDetailBJson
            {
                public string form10bbnewDpprBtan1 { get; set; }
                public long form10bbnewDpprAmountInterest { get; set; }
                public long form10bbnewDpprAmountPaid { get; set; }
                public string form10bbnewDpprAmtDate { get; set; }
                public long selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Three long flags or counts, always written, 0 included.
            /// </summary>
            public long form10bbnewAttachDocument1 { get; set; }
            public long form10bbnewAttachDocument2 { get; set; }
            public long form10bbnewAttachDocument3 { get; set; }
            /// <summary>
            /// A long, so it is always written, 0 when unset.
            /// </summary>
            public long slaDuration { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string startTime { get; set; }
            /// <summary>
            /// Left out when null; an empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<attachmentDocumentJson> attachmentDocument { get; set; }
            /// <summary>
            /// One entry per attached document. docId and docSize are longs and always written,
            /// while the three strings follow the serializer's null setting.
            /// </summary>
            public class attachmentDocumentJson
            {
                public long docId { get; set; }
                public string contentType { get; set; }
                public string docName { get; set; }
                public long docSize { get; set; }
                /// <summary>
                /// Stored as given; nothing here computes the hash or checks it against the
                /// document.
                /// </summary>
                public string docHash { get; set; }
            }
        }
    }
}
