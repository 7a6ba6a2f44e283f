/*
 * Defines the object graph that Newtonsoft.Json reads and writes for one form payload: a root that
 * pairs a small metadata block with a large data block. The data block holds flat scalar answers,
 * lists of row objects and nested address objects. None of the methods computes anything. Output
 * is shaped only by how Json.NET treats the members: NullValueHandling.Ignore drops null reference
 * values, and public ShouldSerialize<Name> methods, which Json.NET calls while writing, drop empty
 * strings and zero numbers. Members missing from incoming JSON keep their C# defaults or
 * initializers, so an omitted zero reads back as 0 and an omitted empty string reads back as null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    /// <summary>
    /// Root of the payload. Its two properties are written under the keys metadata and data.
    /// Neither carries an ignore attribute, so a block left unset is written as a JSON null instead
    /// of being left out. Each class here relies on its implicit public parameterless constructor:
    /// Json.NET creates the object and then sets properties by name.
    /// </summary>
    public class FORM10B23MainWithMetaDataJson
    {
        /// <summary>
        /// The class does not create this block. A new root has metadata null until the caller
        /// assigns it or deserialization fills it in.
        /// </summary>
        public MetadataJson metadata { get; set; }
        /// <summary>
        /// Holds every answer of the form. Like metadata, it starts null and is written as null if
        /// it is never set.
        /// </summary>
        public Form10B23MainJson data { get; set; }
        /// <summary>
        /// Describes the filing around the form data. The initializers supply values when the
        /// object is created with new, and they stay in place when incoming JSON omits a key. A key
        /// that is present overwrites them.
        /// </summary>
        public class MetadataJson
        {
            /// <summary>
            /// Has no initializer, so it is 0 until set. Being an int, it is always written, so a
            /// forgotten assignment shows up as "refYear":0 and not as a missing key.
            /// </summary>
            public int refYear { get; set; }
            /// <summary>
            /// A default text that stays unless a caller overwrites it. The class checks no value
            /// against any list, so whatever string is assigned is written unchanged.
            /// </summary>
            public string filingType { get; set; } = "O";
            /// <summary>
            /// Follows the same pattern as filingType: a fixed default that callers may replace. An
            /// explicit null assignment is written as null, because nothing here ignores nulls.
            /// </summary>
            public string refYearType { get; set; } = "AY";
            /// <summary>
            /// The initializer only restates the int default of 0. The key is written on every
            /// serialization, including when it stays 0.
            /// </summary>
            public int financialQtr { get; set; } = 0;
            /// <summary>
            /// Every newly created MetadataJson writes this text unless it is replaced, so changing
            /// the literal changes the output of every payload built without an explicit formName.
            /// </summary>
            public string formName { get; set; } = "F10B-NEW";

        }

        /// <summary>
        /// Flat container for the form answers. Scalar fields are grouped under the section
        /// comments. The list fields near the end hold repeatable rows whose classes are nested
        /// further down. Value-type fields (int, Int64, bool) always appear in output unless a
        /// ShouldSerialize method removes them. String, list and object fields are written as null
        /// when unset unless NullValueHandling.Ignore is applied to them.
        /// </summary>
        public class Form10B23MainJson
        {
            /// <summary>
            /// With default serializer settings each key keeps its exact C# casing, so these two
            /// blocks are written with an initial capital while most keys in this class start
            /// lowercase. Renaming either property changes its JSON key.
            /// </summary>
            public CreationinfoJson CreationInfo { get; set; }
            /// <summary>
            /// A nested version block. It is null unless assigned and, lacking an ignore attribute,
            /// is written as null when left unset.
            /// </summary>
            public Form_DetailsJson Form_Details { get; set; }

            //Part-A
            public string form10bnewIorWe { get; set; }
            /// <summary>
            /// The Part-A values are plain strings with no attribute, so each is always written, as
            /// null when unset. The date is text: this class does not parse it or check its format.
            /// </summary>
            public string form10bnewverName { get; set; }
            public string form10bnewverDate { get; set; }
          
            //Audit or Tax Audit
            public string form10bnewautofilldropdown { get; set; }
            /// <summary>
            /// These numbered variants are independent properties. The numeric suffix is part of
            /// each JSON key, so each must be filled on its own; none is copied or derived from
            /// another in this class.
            /// </summary>
            public string form10bnewautofillmyour { get; set; }
            public string form10bnewautofillmyour1 { get; set; }
            public string form10bnewautofillmyour2 { get; set; }
            public string form10bnewmeus { get; set; }
            /// <summary>
            /// Ignore reacts only to a null list reference, which leaves the key out. An empty list
            /// is not null and is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bnewtextbookJson> form10bnewtextbook { get; set; }
            public string form10bnewautofillmyour3 { get; set; }
            public string form10bnewmeusautofill { get; set; }
            public string form10bnewbalsheeDate { get; set; }
            public string form10bnewincomeDate { get; set; }
            /// <summary>
            /// Uses the same row type as form10bnewtextbook but has no ignore attribute. An unset
            /// list here is therefore written as "form10bnewtextbook1":null instead of being
            /// omitted, so the two lists produce different output when both are left null.
            /// </summary>
            public List<form10bnewtextbookJson> form10bnewtextbook1 { get; set; }
            /// <summary>
            /// The accountant detail strings are always written. No length or pattern check on them
            /// happens in this class.
            /// </summary>
            public string form10bnewCaName { get; set; }
            public string form10bnewMemberShipNum { get; set; }
            public string form10bnewFirmnum { get; set; }
            public string form10bnewCAFirmAddress { get; set; }

            /// <summary>
            /// Left out of the output while null. An empty string is still written, as "", because
            /// Ignore looks only for null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewIpAddr { get; set; }
            public string form10bnewPlace { get; set; }
            public string form10bnewDate { get; set; }

            //  Auditee Details
            public string form10bnewPan { get; set; }
            /// <summary>
            /// The auditee identity strings are always written. Any format rule for them belongs to
            /// the code that fills them, not to this class.
            /// </summary>
            public string form10bnewauditeeName { get; set; }

            /// <summary>
            /// An int is never null, so the Ignore setting never triggers here: the key is written
            /// on every serialization, as 0 if it is unset.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public int form10bnewAssessmentYear { get; set; }
            /// <summary>
            /// An int without an attribute. Nothing links it to form10bnewAssessmentYear, so any
            /// relation between the two years must be kept by the code that fills them.
            /// </summary>
            public int form10bnewPreviousYear { get; set; }
            public string form10bnewauditeeAddress { get; set; }
            public string form10bnewOtherAddress { get; set; }

            /// <summary>
            /// Json.NET finds this method by its exact name, ShouldSerialize followed by the
            /// property name, and calls it when writing; a false result drops the key. Renaming the
            /// property without renaming the method breaks the pairing, and the key then always
            /// appears. The method has no effect on reading.
            /// </summary>
            public bool ShouldSerializeform10bnewOtherAddress()
            {
                // IsNullOrEmpty treats null and "" alike, so both drop the key, while a single
                // space is still written. An empty string written out this way reads back as null,
                // not "".
                if (string.IsNullOrEmpty(form10bnewOtherAddress))
                    return false;
                else
                    return true;
            }
            /// <summary>
            /// Always written, unlike the free-text field that follows it, which disappears when
            /// empty.
            /// </summary>
            public string form10bnewAuditeeDropdown { get; set; }
            public string form10bnewAuditeeOthers { get; set; }
            /// <summary>
            /// Uses the same name-based pairing as form10bnewOtherAddress: null or empty text
            /// leaves the form10bnewAuditeeOthers key out of the JSON.
            /// </summary>
            public bool ShouldSerializeform10bnewAuditeeOthers()
            {
                if (string.IsNullOrEmpty(form10bnewAuditeeOthers))
                    return false;
                else
                    return true;
            }

            // Scheme
            public string form10bnewLegalRadio { get; set; }
            /// <summary>
            /// These flags are bool, which cannot be null, so each one is written as true or false
            /// whatever the attribute says. An unset flag and a flag set to false produce the same
            /// JSON.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectRel { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectRelPoor { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectEdu { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectMedRel { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectYoga { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectPreEnv { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectPreMon { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool form10bnewObjectAdvance { get; set; }

            /// <summary>
            /// The answer is free text, not bool. Nothing here limits it to particular values, and
            /// it is written as null when unset.
            /// </summary>
            public string form10bnewObjectYesNo { get; set; }
            /// <summary>
            /// Omitted while null, so a payload can carry form10bnewObjectYesNo without this date.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewObjectDate { get; set; }
            public string form10bnewObjectDrop { get; set; }
            /// <summary>
            /// A plain string, always written. Its value does not control whether the field after
            /// it appears.
            /// </summary>
            public string form10bnewCommYesNo { get; set; }

            /// <summary>
            /// Dropped from the output while null. Nothing ties its presence to the value of
            /// form10bnewCommYesNo, so the filler must set or clear both to match.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCommIfYes { get; set; }

            public string form10bnewCommYesNoflag { get; set; }

            public string form10bnewDetailsflag { get; set; }

            /// <summary>
            /// String flags and Int64 amounts alternate here. Each amount is a separate field that
            /// is always written, as 0 when unset, whatever its neighbouring flag holds.
            /// </summary>
            public string form10bnewAdvanceUflag { get; set; }
            public Int64 form10bnewAdvanceUflagIfYes { get; set; }
            public string form10bnewAdvanceUflag1 { get; set; }
            public string form10bnewAdvanceclause15 { get; set; }
            public Int64 form10bnewAdvanceclause15IfY { get; set; }
            public string form10bnewAdvanceUflag2 { get; set; }

            /// <summary>
            /// A stored value, not a computed one. No code here adds other fields into it, so it
            /// holds whatever the caller assigns, and the caller must keep it in step with its
            /// parts.
            /// </summary>
            public Int64 form10bnewTotal { get; set; }
            public string form10bnewBusFlag { get; set; }
            /// <summary>
            /// Together with sector and subSector below, these three strings are omitted while null
            /// and written when set, each independently of the other two.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewBusFlagIfYNature { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string sector { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string subSector { get; set; }
            public string form10bnewBusFlagY { get; set; }
            /// <summary>
            /// These textbox fields are Int64 despite their names. They serialize as JSON numbers
            /// and hold whole values only, so any amount must be in whole units before it is
            /// stored.
            /// </summary>
            public Int64 form10bnewBusTextbox { get; set; }
            public Int64 form10bnewBusTextbox1 { get; set; }
            public string form10bnewBioFlag { get; set; }
            /// <summary>
            /// The three text fields from here follow the same pattern as the earlier nature,
            /// sector and sub-sector trio: each is left out while null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewBioNature { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewBioSector { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewBioSubSector { get; set; }
            public string form10bnewBioFlagY { get; set; }
            public string form10bnewBioFlag2 { get; set; }
            /// <summary>
            /// An Int64 that is always written. Its spelling differs from the Bio prefix of its
            /// neighbours, and the key keeps that spelling exactly.
            /// </summary>
            public Int64 form10bnewBoiTextbox { get; set; }
            public string form10bnewVolflag { get; set; }
            public string form10bnewVolflag1 { get; set; }
            public Int64 form10bnewVolamount { get; set; }
            /// <summary>
            /// The numbered donation amounts are separate Int64 keys. The number in each name is
            /// part of its key, and the class does no arithmetic between them. A value meant to
            /// equal a combination of others is only as right as the code that sets it.
            /// </summary>
            public Int64 form10bnewDonationAmount { get; set; }
            public Int64 form10bnewDonationAmount1 { get; set; }
            public Int64 form10bnewDonationAmount2 { get; set; }
            public Int64 form10bnewDonationAmount3 { get; set; }
            public Int64 form10bnewDonationAmount4 { get; set; }
            public Int64 form10bnewDonationAmount5 { get; set; }
            public string form10bnewDonationNature { get; set; }
            /// <summary>
            /// A plain stored Int64. Nothing in this class computes it, so the caller must set it
            /// before serializing, or 0 is written.
            /// </summary>
            public Int64 form10bnewDonationCal { get; set; }
            public Int64 form10bnewDonationAmount6 { get; set; }
            public Int64 form10bnewDonationAmount7 { get; set; }
            public Int64 form10bnewDonationAmount8 { get; set; }
            public Int64 form10bnewDonationAmount9 { get; set; }
            public Int64 form10bnewDonationAmount10 { get; set; }
            public Int64 form10bnewDonationAmount11 { get; set; }
            /// <summary>
            /// Unlike the Int64 amounts around it, this field is an int, limited to ±2,147,483,647,
            /// and a larger number in incoming JSON cannot be read into it. Being a value type, it
            /// is always written despite the attribute.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public int form10bnewDonationCal1 { get; set; }
            public Int64 form10bnewDonationAmount12 { get; set; }
            public string form10bnewDonationNature1 { get; set; }
            public Int64 form10bnewDonationAmount13 { get; set; }
            public Int64 form10bnewDonationAmount14 { get; set; }
            public Int64 form10bnewDonationAmount16 { get; set; }
            public Int64 form10bnewDonationAmount17 { get; set; }
            public Int64 form10bnewDonationAmount18 { get; set; }
            /// <summary>
            /// The income amounts are stored and written as given. Their suffixes 1 to 3 are part
            /// of the keys.
            /// </summary>
            public Int64 form10bnewIncomeAmount1 { get; set; }
            public Int64 form10bnewIncomeAmount2 { get; set; }
            public Int64 form10bnewIncomeAmount3 { get; set; }
            /// <summary>
            /// The form10bnewAppl amounts come in triples (Amt, AmtCal, AmtOth, or numbered
            /// equivalents further on). All three members of a triple are independent stored Int64
            /// values, always written, and the class enforces no relation among them.
            /// </summary>
            public Int64 form10bnewApplElectAmt { get; set; }
            public Int64 form10bnewApplElectAmtCal { get; set; }
            public Int64 form10bnewApplElectAmtOth { get; set; }
            public Int64 form10bnewApplRelAmt1 { get; set; }
            public Int64 form10bnewApplRelAmtCal2 { get; set; }
            public Int64 form10bnewApplRelAmt3 { get; set; }
            public Int64 form10bnewApplReliefAmt4 { get; set; }
            public Int64 form10bnewApplReliefAmtCal5 { get; set; }
            public Int64 form10bnewApplReliefAmt6 { get; set; }
            public Int64 form10bnewApplEduAmt7 { get; set; }
            public Int64 form10bnewApplEduAmtCal8 { get; set; }
            public Int64 form10bnewApplEduAmt9 { get; set; }
            public Int64 form10bnewApplMediAmt10 { get; set; }
            public Int64 form10bnewApplMediAmtCal11 { get; set; }
            public Int64 form10bnewApplMediAmt12 { get; set; }
            public Int64 form10bnewApplYogaAmt13 { get; set; }
            public Int64 form10bnewApplYogaAmtCal14 { get; set; }
            public Int64 form10bnewApplYogaAmt15 { get; set; }
            public Int64 form10bnewApplPEAmt { get; set; }
            public Int64 form10bnewApplPEAmtCal { get; set; }
            public Int64 form10bnewApplPEAmtOth { get; set; }
            public Int64 form10bnewApplPMAmt { get; set; }
            public Int64 form10bnewApplPMAmtCal { get; set; }
            public Int64 form10bnewApplPMAmtOth { get; set; }
            public Int64 form10bnewApplAdvanceAmt { get; set; }
            public Int64 form10bnewApplAdvanceAmtCal { get; set; }
            public Int64 form10bnewApplAdvanceAmtOth { get; set; }
            public Int64 form10bnewApplotherAmt { get; set; }
            public Int64 form10bnewApplotherAmtCal { get; set; }
            public Int64 form10bnewApplotherAmtOth { get; set; }
            /// <summary>
            /// The total triple is not derived from the triples above. A caller that changes any of
            /// them must update these totals itself, or the written JSON will carry figures that
            /// disagree.
            /// </summary>
            public Int64 form10bnewApplTotAmt { get; set; }
            public Int64 form10bnewApplTotAmtCal { get; set; }
            public Int64 form10bnewApplTotAmtOth { get; set; }
            public Int64 form10bnewApplTotAmt1 { get; set; }
            /// <summary>
            /// The Prev amounts use mixed suffixes (1, Cal, none, 4 to 7). Each is a distinct key
            /// and each is written as 0 when unset.
            /// </summary>
            public Int64 form10bnewApplPrevAmt1 { get; set; }
            public Int64 form10bnewApplPrevAmtCal { get; set; }
            public Int64 form10bnewApplPrevAmt { get; set; }
            public Int64 form10bnewApplPrevAmt4 { get; set; }
            public Int64 form10bnewApplPrevAmt5 { get; set; }
            public Int64 form10bnewApplPrevAmt6 { get; set; }
            public Int64 form10bnewApplPrevAmt7 { get; set; }
            /// <summary>
            /// Lettered amounts, each stored and written on its own. The string
            /// form10bnewApplDistext among them is written as null when unset, while the amounts
            /// are written as 0.
            /// </summary>
            public Int64 form10bnewApplDisAmta { get; set; }
            public Int64 form10bnewApplDisAmtb { get; set; }
            public Int64 form10bnewApplDisAmtc { get; set; }
            public Int64 form10bnewApplDisAmtd { get; set; }
            public Int64 form10bnewApplDisAmte { get; set; }
            public Int64 form10bnewApplDisAmtf { get; set; }
            public Int64 form10bnewApplDisAmtg { get; set; }
            public Int64 form10bnewApplDisAmth { get; set; }
            public Int64 form10bnewApplDisAmti { get; set; }
            public Int64 form10bnewApplDisAmtj { get; set; }
            public Int64 form10bnewApplDisAmtk { get; set; }
            public string form10bnewApplDistext { get; set; }
            public Int64 form10bnewApplDisAmtauto { get; set; }
            public Int64 form10bnewApplDisAmtl { get; set; }
            public Int64 form10bnewApplDisAmtm { get; set; }
            public Int64 form10bnewApplDisAmtn { get; set; }
            public Int64 form10bnewApplDisAmto { get; set; }
            /// <summary>
            /// The dropdown string here and the Bbitext strings below are each declared next to an
            /// AmtRs amount. The class links them only by position and does not check that a
            /// non-zero amount has its text.
            /// </summary>
            public string form10bnewSectionBbidrp { get; set; }
            public Int64 form10bnewSectionAmtRs { get; set; }

            public string form10bnewSectionBbitext { get; set; }
            public Int64 form10bnewSectionAmtRs1 { get; set; }
            public string form10bnewSectionBbitext2 { get; set; }
            public Int64 form10bnewSectionAmtRs2 { get; set; }
            public string form10bnewSectionBbitext3 { get; set; }
            public Int64 form10bnewSectionAmtRs3 { get; set; }
            public string form10bnewSectionBbitext4 { get; set; }
            public Int64 form10bnewSectionAmtRs4 { get; set; }
            public string form10bnewSectionBbitext5 { get; set; }
            public Int64 form10bnewSectionAmtRs5 { get; set; }
            public string form10bnewSectionBbitext6 { get; set; }
            public Int64 form10bnewSectionAmtRs6 { get; set; }
            public string form10bnewSectionBbitext7 { get; set; }
            public Int64 form10bnewSectionAmtRs7 { get; set; }
            public string form10bnewSectionBbitext8 { get; set; }
            public Int64 form10bnewSectionAmtRs8 { get; set; }
            public string form10bnewSectionBbitext9 { get; set; }
            public Int64 form10bnewSectionAmtRs9 { get; set; }
            /// <summary>
            /// This last amount has no text field declared beside it and, like the others, is
            /// written as 0 when unset.
            /// </summary>
            public Int64 form10bnewSectionAmtRs10 { get; set; }

            /// <summary>
            /// A dropdown string followed by four plain amounts, all always written. No amount
            /// depends on the dropdown value in this class.
            /// </summary>
            public string form10bnewOtherIncomedrop { get; set; }
            public Int64 form10bnewOtherIncomeAmount { get; set; }
            public Int64 form10bnewOtherIncomeAmount1 { get; set; }
            public Int64 form10bnewOtherIncomeAmount2 { get; set; }
            public Int64 form10bnewOtherIncomeAmount3 { get; set; }

            /// <summary>
            /// Each CapitalAss string precedes a CapitalAsstxt field with the same suffix. Despite
            /// txt in its name, that field is an Int64 and serializes as a JSON number.
            /// </summary>
            public string form10bnewCapitalAss { get; set; }
            public Int64 form10bnewCapitalAsstxt { get; set; }
            public string form10bnewCapitalAss1 { get; set; }
            public Int64 form10bnewCapitalAsstxt1 { get; set; }
            public string form10bnewCapitalAss2 { get; set; }
            public Int64 form10bnewCapitalAsstxt2 { get; set; }
            public string form10bnewCapitalAss3 { get; set; }
            public Int64 form10bnewCapitalAsstxt3 { get; set; }

            /// <summary>
            /// These fields come in txt, clc and tot triples with no suffix or suffixes A to E. All
            /// are stored Int64 values, and nothing computes one from another: setting txt to 100
            /// and clc to 50 leaves tot at 0 until it is assigned.
            /// </summary>
            public Int64 form10bnewElecModetxt { get; set; }
            public Int64 form10bnewElecModeclc { get; set; }
            public Int64 form10bnewElecModetot { get; set; }
            public Int64 form10bnewElecModetxtA { get; set; }
            public Int64 form10bnewElecModeclcA { get; set; }
            public Int64 form10bnewElecModetotA { get; set; }
            public Int64 form10bnewElecModetxtB { get; set; }
            public Int64 form10bnewElecModeclcB { get; set; }
            public Int64 form10bnewElecModetotB { get; set; }
            public Int64 form10bnewElecModetxtC { get; set; }
            public Int64 form10bnewElecModeclcC { get; set; }
            public Int64 form10bnewElecModetotC { get; set; }
            public Int64 form10bnewElecModetxtD { get; set; }
            public Int64 form10bnewElecModeclcD { get; set; }
            public Int64 form10bnewElecModetotD { get; set; }
            /// <summary>
            /// Only the E group has a text field. It is written as null when unset.
            /// </summary>
            public string form10bnewElecModeOtherE { get; set; }
            public Int64 form10bnewElecModetxtE { get; set; }
            public Int64 form10bnewElecModeclcE { get; set; }
            public Int64 form10bnewElecModetotE { get; set; }

            /// <summary>
            /// The five ProvisoSec strings are plain text, written as null when unset. The lettered
            /// ProvisoSecAmt fields that follow are separate Int64 values with no link to the
            /// strings in code.
            /// </summary>
            public string form10bnewProvisoSec { get; set; }
            public string form10bnewProvisoSecA { get; set; }
            public string form10bnewProvisoSecB { get; set; }
            public string form10bnewProvisoSecC { get; set; }
            public string form10bnewProvisoSecD { get; set; }
            public Int64 form10bnewProvisoSecAmta { get; set; }
            public Int64 form10bnewProvisoSecAmtb { get; set; }
            public Int64 form10bnewProvisoSecAmtc { get; set; }
            public Int64 form10bnewProvisoSecAmtd { get; set; }
            public Int64 form10bnewProvisoSecAmte { get; set; }
            public Int64 form10bnewProvisoSecAmtf { get; set; }
            public Int64 form10bnewProvisoSecAmtg { get; set; }
            public Int64 form10bnewProvisoSecAmth { get; set; }
            public Int64 form10bnewProvisoSecAmti { get; set; }
            public Int64 form10bnewProvisoSecAmtj { get; set; }
            public Int64 form10bnewProvisoSecAmtk { get; set; }
            public Int64 form10bnewProvisoSecAmtl { get; set; }
            public string form10bnewExpendDrop { get; set; }
            public Int64 form10bnewExpendAmt { get; set; }
            public Int64 form10bnewExpendAmtTot { get; set; }
            /// <summary>
            /// Stored as Int64, so this value can only be a whole number: 12.5 cannot be
            /// represented and would have to be rounded before assignment. Nothing derives it from
            /// form10bnewExpendAmt or form10bnewExpendAmtTot.
            /// </summary>
            public Int64 form10bnewExpendPercent { get; set; }
            /// <summary>
            /// Eight lettered strings, a to h, each written as null when unset and each independent
            /// of the others.
            /// </summary>
            public string form10bnewPersonDropa { get; set; }
            public string form10bnewPersonDropb { get; set; }
            public string form10bnewPersonDropc { get; set; }
            public string form10bnewPersonDropd { get; set; }
            public string form10bnewPersonDrope { get; set; }
            public string form10bnewPersonDropf { get; set; }
            public string form10bnewPersonDropg { get; set; }
            public string form10bnewPersonDroph { get; set; }
            /// <summary>
            /// Lettered drop/amount pairs. The g entry has two strings, form10bnewSpecViodropg and
            /// form10bnewSpecViodropg1, before its amount, and the L and M entries have strings
            /// only. The uppercase L and M suffixes stay uppercase in the keys, which are
            /// case-sensitive.
            /// </summary>
            public string form10bnewSpecViodropa { get; set; }
            public Int64 form10bnewSpecViodAmta { get; set; }
            public string form10bnewSpecViodropb { get; set; }
            public Int64 form10bnewSpecViodAmtb { get; set; }
            public string form10bnewSpecViodropc { get; set; }
            public Int64 form10bnewSpecViodAmtc { get; set; }
            public string form10bnewSpecViodropd { get; set; }
            public Int64 form10bnewSpecViodAmtd { get; set; }
            public string form10bnewSpecViodrope { get; set; }
            public Int64 form10bnewSpecViodAmte { get; set; }
            public string form10bnewSpecViodropf { get; set; }
            public Int64 form10bnewSpecViodAmtf { get; set; }
            public string form10bnewSpecViodropg { get; set; }
            public string form10bnewSpecViodropg1 { get; set; }
            public Int64 form10bnewSpecViodAmtg { get; set; }
            public string form10bnewSpecViodroph { get; set; }
            public Int64 form10bnewSpecViodAmth { get; set; }
            public string form10bnewSpecViodropi { get; set; }
            public Int64 form10bnewSpecViodAmti { get; set; }
            public string form10bnewSpecViodropj { get; set; }
            public Int64 form10bnewSpecViodAmtj { get; set; }
            public string form10bnewSpecViodropk { get; set; }
            public Int64 form10bnewSpecViodAmtk { get; set; }
            public string form10bnewSpecViodropL { get; set; }
            public string form10bnewSpecViodropM { get; set; }
            /// <summary>
            /// These strings are left out while null, so a payload carries only those that were
            /// assigned; an empty string is still written. Their suffixes match the numbered CSV
            /// list properties further down, but no code links a string to its list.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV1 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV3 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV4 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV5 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV7 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV9 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV10 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV11 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV12 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV13 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV14 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV15 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV16 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV17 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV18 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV19 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV20 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV20B { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV21 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV22 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV23 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV24 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV25 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV26 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV27 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string form10bnewCSV28 { get; set; }
            
            /// <summary>
            /// Each panel number has three bools: flag, Save and Fl. Being bools, they are always
            /// written as true or false. The ignore attribute on the earlier ones has no effect on
            /// that, so panels with and without it serialize alike.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel1flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel1Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel1Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel2flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel2Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel2Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel3flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel3Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel3Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel4flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel4Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel4Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel5flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel5Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel5Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel6flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel6Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel6Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel7flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel7Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel7Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel8flag { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel8Save { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel8Fl { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public bool panel9flag { get; set; }
            public bool panel9Save { get; set; }
            public bool panel9Fl { get; set; }
            public bool panel10flag { get; set; }
            public bool panel10Save { get; set; }
            public bool panel10Fl { get; set; }
            public bool panel11flag { get; set; }
            public bool panel11Save { get; set; }
            public bool panel11Fl { get; set; }
            public bool panel12flag { get; set; }
            public bool panel12Save { get; set; }
            public bool panel12Fl { get; set; }
            public bool panel13flag { get; set; }
            public bool panel13Save { get; set; }
            public bool panel13Fl { get; set; }
            public bool panel14flag { get; set; }
            public bool panel14Save { get; set; }
            public bool panel14Fl { get; set; }
            public bool panel15flag { get; set; }
            public bool panel15Save { get; set; }
            public bool panel15Fl { get; set; }
            public bool panel16flag { get; set; }
            public bool panel16Save { get; set; }
            public bool panel16Fl { get; set; }
            public bool panel17flag { get; set; }
            public bool panel17Save { get; set; }
            public bool panel17Fl { get; set; }
            /// <summary>
            /// A stored Int64 whose unit the code does not state. The class neither measures nor
            /// checks it, and it is written as 0 when unset.
            /// </summary>
            public Int64 slaDuration { get; set; }
            /// <summary>
            /// Text, dropped while null. Nothing relates it to slaDuration in this class.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string startTime { get; set; }
            /// <summary>
            /// From here on, the row lists are written as null when unset unless they carry the
            /// ignore attribute. Each row class has a selectedCheckbox field, and how that field is
            /// written differs by class.
            /// </summary>
            public List<form10bnewRegistrationDetailsJson> form10bnewRegistrationDetails { get; set; }
            /// <summary>
            /// A single object, not a list. Left null, it is written as null. Created but left
            /// empty, every member's ShouldSerialize method returns false and it is written as {}.
            /// </summary>
            public form10bnewAddressJson form10bnewAddress { get; set; }
            public List<form10bnewManagementDetailsAJson> form10bnewManagementDetailsA { get; set; }
            public List<form10bnewManagementDetailsBJson> form10bnewManagementDetailsB { get; set; }
            /// <summary>
            /// Omitted while null, as is the commencement list below. An empty list still appears
            /// as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bnewObjectDetailsAJson> form10bnewObjectDetailsA { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bnewCommencementDetailsJson> form10bnewCommencementDetails { get; set; }
            /// <summary>
            /// Without an attribute, an unset book-account list appears as null. Each row's
            /// optional fields are trimmed by its own class.
            /// </summary>
            public List<form10bnewBookAccountDetailsJson> form10bnewBookAccountDetails { get; set; }
            /// <summary>
            /// The clause-15 list is left out while null, and its rows always write all three of
            /// their fields.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bnewAorDClause15DetailsJson> form10bnewAorDClause15Details { get; set; }
            /// <summary>
            /// The TDS, income, resources and referred-person lists have no attribute, so each
            /// appears as null when unset.
            /// </summary>
            public List<form10bnewTDSreceiptsDetailsJson> form10bnewTDSreceiptsDetails { get; set; }
            public List<form10bnewApplIncomeDetailsJson> form10bnewApplIncomeDetails { get; set; }
            public List<form10bnewApplDiffResourcesDetailsJson> form10bnewApplDiffResourcesDetails { get; set; }
            public List<form10bnewPersonReferredDetailsJson> form10bnewPersonReferredDetails { get; set; }
            /// <summary>
            /// The first CSV list is omitted while null. The numbered CSV lists after it have no
            /// attribute and are written as null when unset.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<form10bnewCSVDetails1Json> form10bnewCSVDetails1 { get; set; }
            public List<form10bnewCSVDetails2Json> form10bnewCSVDetails2 { get; set; }
            public List<form10bnewCSVLoanDetails3Json> form10bnewCSVLoanDetails3 { get; set; }
            public List<form10bnewCSVIncomeDetails4Json> form10bnewCSVIncomeDetails4 { get; set; }
            public List<form10bnewCSVScheduleDetails5Json> form10bnewCSVScheduleDetails5 { get; set; }
            public List<form10bnewCSVDADetails6Json> form10bnewCSVDADetails6 { get; set; }
            public List<form10bnewCSVAccumulationDetails7Json> form10bnewCSVAccumulationDetails7 { get; set; }
            public List<form10bnewCSVACADetails8Json> form10bnewCSVACADetails8 { get; set; }
            public List<form10bnewCSVSPDetails9Json> form10bnewCSVSPDetails9 { get; set; }
            public List<form10bnewCSVSPbDetails10Json> form10bnewCSVSPbDetails10 { get; set; }
            public List<form10bnewCSVSPcDetails11Json> form10bnewCSVSPcDetails11 { get; set; }
            public List<form10bnewCSVSPdDetails12Json> form10bnewCSVSPdDetails12 { get; set; }
            public List<form10bnewCSVSPeDetails13Json> form10bnewCSVSPeDetails13 { get; set; }
            public List<form10bnewCSVSPeDetails14Json> form10bnewCSVSPeDetails14 { get; set; }
            public List<form10bnewCSVSPfDetails15Json> form10bnewCSVSPfDetails15 { get; set; }
            public List<form10bnewCSVSPfDetails16Json> form10bnewCSVSPfDetails16 { get; set; }
            public List<form10bnewCSVSPgDetails17Json> form10bnewCSVSPgDetails17 { get; set; }
            public List<form10bnewCSVSPhDetails18Json> form10bnewCSVSPhDetails18 { get; set; }
            public List<form10bnewCSVDetails19Json> form10bnewCSVDetails19 { get; set; }
            public List<form10bnewCSVDetails20Json> form10bnewCSVDetails20 { get; set; }
            public List<form10bnewCSVDetails20BJson> form10bnewCSVDetails20B { get; set; }
            public List<form10bnewCSVDetails21Json> form10bnewCSVDetails21 { get; set; }
            public List<form10bnewCSVDetails22Json> form10bnewCSVDetails22 { get; set; }
            public List<form10bnewCSVDetails23Json> form10bnewCSVDetails23 { get; set; }
            public List<form10bnewCSVDetails24Json> form10bnewCSVDetails24 { get; set; }
            public List<form10bnewCSVDetails25Json> form10bnewCSVDetails25 { get; set; }
            public List<form10bnewCSVDetails26Json> form10bnewCSVDetails26 { get; set; }
            public List<form10bnewCSVDetails27Json> form10bnewCSVDetails27 { get; set; }
            public List<form10bnewCSVDetails28Json> form10bnewCSVDetails28 { get; set; }

            /// <summary>
            /// Omitted while null. Each entry carries its own id, size and hash, which this class
            /// stores but neither computes nor verifies.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<attachmentDocumentJson> attachmentDocument { get; set; }


            /// <summary>
            /// The four version and creator strings start null. IntermediaryCity starts with a
            /// default text that is written unless it is replaced.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// A string, so the creation time is not stamped automatically: the caller must
                /// format and assign it.
                /// </summary>
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// The default applies to every new instance and to incoming JSON that lacks this
                /// key. A key present with null sets it to null.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Two version strings with no defaults, written as null when unset.
            /// </summary>
            public class Form_DetailsJson
            {
                public string schemaVersion { get; set; }
                public string formVersion { get; set; }
            }
            /// <summary>
            /// A single-field row type shared by both textbook lists. An unset row is written as an
            /// object whose one key holds null.
            /// </summary>
            public class form10bnewtextbookJson
            {
                public string form10bnewObserOrQual { get; set; }
            }
            /// <summary>
            /// Row type for form10bnewRegistrationDetails. Only the other-section text is dropped,
            /// and only while null; the dates, URN and approval text are plain strings that are
            /// always written.
            /// </summary>
            public class form10bnewRegistrationDetailsJson
            {
                public string form10bnewSecdropdown { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewSecOthers { get; set; }
                public string form10bnewRegDate { get; set; }
                public string form10bnewRegUrn { get; set; }
                public string form10bnewRegAppr { get; set; }
                public string form10bnewRegPrvDate { get; set; }
                /// <summary>
                /// An Int64 can't be null, so this key is always written, as 0 when unset. The same
                /// holds for the copies in the management, object and commencement rows. The later
                /// CSV row types use a ShouldSerialize method instead and drop 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Every member of this address type is paired with a ShouldSerialize method, so only
            /// the filled-in parts reach the JSON: numbers when non-zero, strings when neither null
            /// nor empty. The management and referred-person addresses repeat this shape.
            /// </summary>
            public class form10bnewAddressJson
            {
                public int country { get; set; }
                /// <summary>
                /// Zero means absent here: a country of 0 is never written, so 0 cannot be sent as
                /// a real value, and reading the output back gives 0 again because the key is
                /// missing.
                /// </summary>
                public bool ShouldSerializecountry()
                {
                    // For example, country = 5 writes "country":5, while country = 0 writes
                    // nothing for this key.
                    if (country != 0) return true;
                    else return false;
                }
                public string addrLine1 { get; set; }

                /// <summary>
                /// Null and "" both return false, so clearing a line with an empty string removes
                /// the key instead of writing an empty value.
                /// </summary>
                public bool ShouldSerializeaddrLine1()
                {
                    if (string.IsNullOrEmpty(addrLine1)) return false;
                    else return true;
                }
                public string addrLine2 { get; set; }
                public bool ShouldSerializeaddrLine2()
                {
                    if (string.IsNullOrEmpty(addrLine2)) return false;
                    else return true;
                }
                public Int64 pincode { get; set; }
                /// <summary>
                /// The Int64 code fields and the int country and state follow the same non-zero
                /// rule. A negative value counts as non-zero and is written.
                /// </summary>
                public bool ShouldSerializepincode()
                {
                    if (pincode != 0) return true;
                    else return false;
                }
                public Int64 postOffice { get; set; }
                public bool ShouldSerializepostOffice()
                {
                    if (postOffice != 0) return true;
                    else return false;
                }
                public Int64 locality { get; set; }
                public bool ShouldSerializelocality()
                {
                    if (locality != 0) return true;
                    else return false;
                }
                public Int64 district { get; set; }
                public bool ShouldSerializedistrict()
                {
                    if (district != 0) return true;
                    else return false;
                }
                public int state { get; set; }
                public bool ShouldSerializestate()
                {
                    if (state != 0) return true;
                    else return false;
                }

                /// <summary>
                /// These name strings sit beside the numeric codes above, but each is checked
                /// alone: a payload can carry a code without its name, or a name without its code.
                /// </summary>
                public string postOfficeName { get; set; }
                public bool ShouldSerializepostOfficeName()
                {
                    if (string.IsNullOrEmpty(postOfficeName)) return false;
                    else return true;
                }
                public string localityName { get; set; }
                public bool ShouldSerializelocalityName()
                {
                    if (string.IsNullOrEmpty(localityName)) return false;
                    else return true;
                }
                public string districtName { get; set; }
                public bool ShouldSerializedistrictName()
                {
                    if (string.IsNullOrEmpty(districtName)) return false;
                    else return true;
                }
                public string stateName { get; set; }
                public bool ShouldSerializestateName()
                {
                    if (string.IsNullOrEmpty(stateName)) return false;
                    else return true;
                }
                /// <summary>
                /// zipcode is a string, unlike the Int64 pincode, so leading zeros survive. It is
                /// omitted only when null or empty.
                /// </summary>
                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    if (string.IsNullOrEmpty(zipcode)) return false;
                    else return true;
                }
                /// <summary>
                /// The foreign* strings are independent of the domestic fields. Nothing stops both
                /// sets from being filled, and each one is written if it is non-empty.
                /// </summary>
                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (string.IsNullOrEmpty(foreignPostOffice)) return false;
                    else return true;
                }
                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (string.IsNullOrEmpty(foreignLocality)) return false;
                    else return true;
                }
                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (string.IsNullOrEmpty(foreignDistrict)) return false;
                    else return true;
                }
                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (string.IsNullOrEmpty(foreignState)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// Row type for form10bnewManagementDetailsA, with its own nested address object. At
            /// row level, only form10bnewMgmtPanAadhar can be omitted. The other scalars are always
            /// written, selectedCheckbox included despite its attribute.
            /// </summary>
            public class form10bnewManagementDetailsAJson
            {
                public string form10bnewMgmtName { get; set; }
                public Int64 form10bnewMgmtRel { get; set; }
                public string form10bnewMgmtOthr { get; set; }
                /// <summary>
                /// An Int64, so fractional values such as 33.3 cannot be held here.
                /// </summary>
                public Int64 form10bnewMgmtPercent { get; set; }
                public string form10bnewMgmtPanAadhar { get; set; }
                /// <summary>
                /// Dropped when null or empty, so a row without this identifier omits the key
                /// instead of sending "".
                /// </summary>
                public bool ShouldSerializeform10bnewMgmtPanAadhar()
                {
                    if (string.IsNullOrEmpty(form10bnewMgmtPanAadhar)) return false;
                    else return true;
                }
                public Int64 form10bnewMgmtYCode { get; set; }
                public string form10bnewMgmtUinDesc { get; set; }
                public string form10bnewMgmtYesNoDrop { get; set; }
                public string form10bnewMgmtYesChange { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 selectedCheckbox { get; set; }

                /// <summary>
                /// A nested object, written as null when not created. Once created, its own
                /// ShouldSerialize methods trim it down to the filled-in parts.
                /// </summary>
                public form10bnewMgmtAddressAJson form10bnewMgmtAddressA { get; set; }

                /// <summary>
                /// Has the same members and omission rules as form10bnewAddressJson, declared again
                /// inside the row class. A change to one address shape must be repeated in each
                /// copy to keep the JSON the same.
                /// </summary>
                public class form10bnewMgmtAddressAJson
                {
                    public int country { get; set; }

                    public bool ShouldSerializecountry()
                    {
                        if (country != 0) return true;
                        else return false;
                    }

                    public string addrLine1 { get; set; }

                    public bool ShouldSerializeaddrLine1()
                    {
                        if (string.IsNullOrEmpty(addrLine1)) return false;
                        else return true;
                    }

                    public string addrLine2 { get; set; }

                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false;
                        else return true;
                    }

                    public Int64 pincode { get; set; }

                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true;
                        else return false;
                    }

                    public Int64 postOffice { get; set; }

                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true;
                        else return false;
                    }

                    public Int64 locality { get; set; }

                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true;
                        else return false;
                    }

                    public Int64 district { get; set; }

                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true;
                        else return false;
                    }

                    public int state { get; set; }

                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true;
                        else return false;
                    }

                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false;
                        else return true;
                    }

                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false;
                        else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false;
                        else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false;
                        else return true;
                    }
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false;
                        else return true;
                    }
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false;
                        else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false;
                        else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false;
                        else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false;
                        else return true;
                    }
                }
            }
            /// <summary>
            /// Row type for form10bnewManagementDetailsB. Its two identifier strings,
            /// form10bnewMgmtBPanAadhar and form10bnewMgmtBPanorAadhar, are each omitted separately
            /// when empty. The remaining fields are always written.
            /// </summary>
            public class form10bnewManagementDetailsBJson
            {
                public string form10bnewMgmtBName { get; set; }
                /// <summary>
                /// Both the ignore attribute and the ShouldSerialize method act on this field. The
                /// method is the wider test, since it drops "" as well as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewMgmtBPanAadhar { get; set; }
                public bool ShouldSerializeform10bnewMgmtBPanAadhar()
                {
                    if (string.IsNullOrEmpty(form10bnewMgmtBPanAadhar)) return false;
                    else return true;
                }
                public Int64 form10bnewMgmtBIDCode { get; set; }
                public string form10bnewMgmtBPanorAadhar { get; set; }
                public bool ShouldSerializeform10bnewMgmtBPanorAadhar()
                {
                    if (string.IsNullOrEmpty(form10bnewMgmtBPanorAadhar)) return false;
                    else return true;
                }
                public string form10bnewMgmtBOwnership { get; set; }
                /// <summary>
                /// The ownership percentage is an Int64, so only whole values fit. It is written
                /// even when 0.
                /// </summary>
                public Int64 form10bnewMgmtBownPerc { get; set; }
                public string form10bnewMgmtBchange { get; set; }
                public string form10bnewMgmtBIfYes { get; set; } 
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 selectedCheckbox { get; set; }

                /// <summary>
                /// Null unless created, and written as null in that case. It does not share an
                /// instance or any code with the A-row address.
                /// </summary>
                public form10bnewMgmtAddressBJson form10bnewMgmtAddressB { get; set; }

                /// <summary>
                /// The B-row copy of the address shape. Its rules match form10bnewAddressJson
                /// member for member.
                /// </summary>
                public class form10bnewMgmtAddressBJson
                {
                    public int country { get; set; }
                    public bool ShouldSerializecountry()
                    {
                        if (country != 0) return true;
                        else return false;
                    }
                    public string addrLine1 { get; set; }
                    public bool ShouldSerializeaddrLine1()
                    {
                        if (string.IsNullOrEmpty(addrLine1)) return false;
                        else return true;
                    }
                    public string addrLine2 { get; set; }
                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false;
                        else return true;
                    }
                    public Int64 pincode { get; set; }
                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true;
                        else return false;
                    }
                    public Int64 postOffice { get; set; }
                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true;
                        else return false;
                    }
                    public Int64 locality { get; set; }
                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true;
                        else return false;
                    }
                    public Int64 district { get; set; }
                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true;
                        else return false;
                    }
                    public int state { get; set; }
                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true;
                        else return false;
                    }

                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false;
                        else return true;
                    }

                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false;
                        else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false;
                        else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false;
                        else return true;
                    }
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false;
                        else return true;
                    }
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false;
                        else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false;
                        else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false;
                        else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false;
                        else return true;
                    }
                }
            }
            /// <summary>
            /// Row with four plain strings, written as null when unset, and a selectedCheckbox that
            /// is always written.
            /// </summary>
            public class form10bnewObjectDetailsAJson
            {
                public string form10bnewObjectBDate { get; set; }
                public string form10bnewObjectBStatus { get; set; }
                public string form10bnewObjectRegDate { get; set; }
                public string form10bnewObjectUrn { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Has the same shape as form10bnewObjectDetailsAJson under different key names. The
            /// two classes are separate, so editing one does not change the other.
            /// </summary>
            public class form10bnewCommencementDetailsJson
            {
                public string form10bnewCommDate { get; set; }
                public string form10bnewCommStatus { get; set; }
                public string form10bnewCommRegDate { get; set; }
                public string form10bnewCommUrn { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// In this row the address, M date and A date are left out when null, and the A date
            /// flag and form10bnewBookFlag3 when null or empty. The nature text, the first three
            /// flags and selectedCheckbox are always written.
            /// </summary>
            public class form10bnewBookAccountDetailsJson
            {
                public string form10bnewNatureofBook { get; set; }
                public string form10bnewBookFlag { get; set; }
                public string form10bnewBookFlag1 { get; set; }
                public string form10bnewBookFlag2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewBookAddress { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewBookMDate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewBookADateFlag { get; set; }
                /// <summary>
                /// Because this method also drops "", a flag cleared to an empty string disappears
                /// just like a null one.
                /// </summary>
                public bool ShouldSerializeform10bnewBookADateFlag()
                {
                    if (string.IsNullOrEmpty(form10bnewBookADateFlag)) return false;
                    else return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewBookADate { get; set; }
                public string form10bnewBookFlag3 { get; set; }
                public bool ShouldSerializeform10bnewBookFlag3()
                {
                    if (string.IsNullOrEmpty(form10bnewBookFlag3)) return false;
                    else return true;
                }

                /// <summary>
                /// Has no attribute and no ShouldSerialize method, so it is always written, as 0
                /// when unset.
                /// </summary>
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Row with a name string, an Int64 amount and a selectedCheckbox that is always
            /// written. The list holding these rows is omitted while null.
            /// </summary>
            public class form10bnewAorDClause15DetailsJson
            {
                public string form10bnewProjectName { get; set; }
                public Int64 form10bnewAggAmount { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Only form10bnewtdssecCode can be left out of this row, and only when null. The
            /// numbered Int64 amounts are separate stored values with no arithmetic linking them.
            /// </summary>
            public class form10bnewTDSreceiptsDetailsJson
            {
                public string form10bnewtdsName { get; set; }
                public string form10bnewtan { get; set; }
                public Int64 form10bnewtdsAmount { get; set; }
                public Int64 form10bnewtdsAmount1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewtdssecCode { get; set; }
                public Int64 form10bnewtdsAmount2 { get; set; }
                public Int64 form10bnewtdsAmount3 { get; set; }
                public Int64 form10bnewtdsAmount4 { get; set; }
                public string form10bnewtdsNature { get; set; }
                public Int64 form10bnewtdsAmount5 { get; set; }
                public string form10bnewtdsYorNflag { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Every field in this row is always written: strings as null when unset, amounts as 0.
            /// The total amount is stored as given, not summed from the other amounts in the row.
            /// </summary>
            public class form10bnewApplIncomeDetailsJson
            {
                public string form10bnewApplName { get; set; }
                public string form10bnewApplPan { get; set; }
                public Int64 form10bnewApplIncAmt { get; set; }
                public Int64 form10bnewElecModeAmt { get; set; }
                public Int64 form10bnewOtherElecAmt { get; set; }
                public Int64 form10bnewAppTotIncAmt { get; set; }
                public string form10bnewAppltds { get; set; }
                public string form10bnewApplSectds { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// As in the income row, every field is always written. form10bnewDifftotAmountA is
            /// stored alongside form10bnewDiffAmountA and form10bnewDiffOtherAmountA, and no code
            /// sums them.
            /// </summary>
            public class form10bnewApplDiffResourcesDetailsJson
            {
                public string form10bnewDiffName { get; set; }
                public string form10bnewDiffPan { get; set; } 
                public Int64 form10bnewDiffAmount { get; set; }
                public Int64 form10bnewDiffAmountA { get; set; }
                public Int64 form10bnewDiffOtherAmountA { get; set; }
                public Int64 form10bnewDifftotAmountA { get; set; }
                public string form10bnewDiffDrop { get; set; }
                public string form10bnewDiffTextbox { get; set; }
                public Int64 form10bnewDiffAmtTDS { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Row with a nested address. Only form10bnewPersonAadhar is dropped when null or
            /// empty, so a row without it omits that key and still writes the rest.
            /// </summary>
            public class form10bnewPersonReferredDetailsJson
            {
                public string form10bnewPersonCd { get; set; }
                public string form10bnewPersonName { get; set; }
                public string form10bnewPersonPan { get; set; }
                public string form10bnewPersonAadhar { get; set; }
                public bool ShouldSerializeform10bnewPersonAadhar()
                {
                    if (string.IsNullOrEmpty(form10bnewPersonAadhar)) return false;
                    else return true;
                }
                public Int64 form10bnewPersonAmtfld { get; set; }
                public Int64 selectedCheckbox { get; set; }

                /// <summary>
                /// The property name, spelled as it stands, is the JSON key. The nested class name
                /// never appears in the output.
                /// </summary>
                public form10bnewPersonReffredAddressJson form10bnewPersonReffredAddress { get; set; }

                /// <summary>
                /// The referred-person copy of the address shape, with the same non-zero and
                /// non-empty rules as form10bnewAddressJson.
                /// </summary>
                public class form10bnewPersonReffredAddressJson
                {
                    public int country { get; set; }
                    public bool ShouldSerializecountry()
                    {
                        if (country != 0) return true;
                        else return false;
                    }
                    public string addrLine1 { get; set; }
                    public bool ShouldSerializeaddrLine1()
                    {
                        if (string.IsNullOrEmpty(addrLine1)) return false;
                        else return true;
                    }
                    public string addrLine2 { get; set; }
                    public bool ShouldSerializeaddrLine2()
                    {
                        if (string.IsNullOrEmpty(addrLine2)) return false;
                        else return true;
                    }
                    public Int64 pincode { get; set; }
                    public bool ShouldSerializepincode()
                    {
                        if (pincode != 0) return true;
                        else return false;
                    }
                    public Int64 postOffice { get; set; }
                    public bool ShouldSerializepostOffice()
                    {
                        if (postOffice != 0) return true;
                        else return false;
                    }
                    public Int64 locality { get; set; }
                    public bool ShouldSerializelocality()
                    {
                        if (locality != 0) return true;
                        else return false;
                    }
                    public Int64 district { get; set; }
                    public bool ShouldSerializedistrict()
                    {
                        if (district != 0) return true;
                        else return false;
                    }
                    public int state { get; set; }
                    public bool ShouldSerializestate()
                    {
                        if (state != 0) return true;
                        else return false;
                    }

                    public string postOfficeName { get; set; }
                    public bool ShouldSerializepostOfficeName()
                    {
                        if (string.IsNullOrEmpty(postOfficeName)) return false;
                        else return true;
                    }

                    public string localityName { get; set; }
                    public bool ShouldSerializelocalityName()
                    {
                        if (string.IsNullOrEmpty(localityName)) return false;
                        else return true;
                    }
                    public string districtName { get; set; }
                    public bool ShouldSerializedistrictName()
                    {
                        if (string.IsNullOrEmpty(districtName)) return false;
                        else return true;
                    }
                    public string stateName { get; set; }
                    public bool ShouldSerializestateName()
                    {
                        if (string.IsNullOrEmpty(stateName)) return false;
                        else return true;
                    }
                    public string zipcode { get; set; }
                    public bool ShouldSerializezipcode()
                    {
                        if (string.IsNullOrEmpty(zipcode)) return false;
                        else return true;
                    }
                    public string foreignPostOffice { get; set; }
                    public bool ShouldSerializeforeignPostOffice()
                    {
                        if (string.IsNullOrEmpty(foreignPostOffice)) return false;
                        else return true;
                    }
                    public string foreignLocality { get; set; }
                    public bool ShouldSerializeforeignLocality()
                    {
                        if (string.IsNullOrEmpty(foreignLocality)) return false;
                        else return true;
                    }
                    public string foreignDistrict { get; set; }
                    public bool ShouldSerializeforeignDistrict()
                    {
                        if (string.IsNullOrEmpty(foreignDistrict)) return false;
                        else return true;
                    }
                    public string foreignState { get; set; }
                    public bool ShouldSerializeforeignState()
                    {
                        if (string.IsNullOrEmpty(foreignState)) return false;
                        else return true;
                    }
                }
            }
            /// <summary>
            /// In this row every Int64 except selectedCheckbox is written only when non-zero, and
            /// the four YorN strings only when non-empty. form10bnewCorpusDonation1 and
            /// selectedCheckbox are always written, so a row holding just the text and zeros
            /// serializes to those two keys.
            /// </summary>
            public class form10bnewCSVDetails1Json
            {
                public string form10bnewCorpusDonation1 { get; set; }
                public Int64 form10bnewCorpusAmountA { get; set; }
                /// <summary>
                /// For example, A = 500 and B = 0 writes form10bnewCorpusAmountA:500 and no B key,
                /// and a reader gets B back as 0.
                /// </summary>
                public bool ShouldSerializeform10bnewCorpusAmountA()
                {
                    if (form10bnewCorpusAmountA != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountB { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountB()
                {
                    if (form10bnewCorpusAmountB != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountC { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountC()
                {
                    if (form10bnewCorpusAmountC != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountD { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountD()
                {
                    if (form10bnewCorpusAmountD != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountE { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountE()
                {
                    if (form10bnewCorpusAmountE != 0) return true;
                    else return false;
                }
                /// <summary>
                /// The year is held as a number and follows the same non-zero rule, so a year left
                /// at 0 is omitted.
                /// </summary>
                public Int64 form10bnewCorpusFinYear { get; set; }
                public bool ShouldSerializeform10bnewCorpusFinYear()
                {
                    if (form10bnewCorpusFinYear != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountF { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountF()
                {
                    if (form10bnewCorpusAmountF != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountG { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountG()
                {
                    if (form10bnewCorpusAmountG != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountH { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountH()
                {
                    if (form10bnewCorpusAmountH != 0) return true;
                    else return false;
                }
                public Int64 form10bnewCorpusAmountI { get; set; }
                public bool ShouldSerializeform10bnewCorpusAmountI()
                {
                    if (form10bnewCorpusAmountI != 0) return true;
                    else return false;
                }

                /// <summary>
                /// The attribute and the method both apply here. The method decides in practice,
                /// because it also covers "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewCorpusYorN1 { get; set; }
                public bool ShouldSerializeform10bnewCorpusYorN1()
                {
                    if (string.IsNullOrEmpty(form10bnewCorpusYorN1)) return false;
                    else return true;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewCorpusYorN2 { get; set; }
                public bool ShouldSerializeform10bnewCorpusYorN2()
                {
                    if (string.IsNullOrEmpty(form10bnewCorpusYorN2)) return false;
                    else return true;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewCorpusYorN3 { get; set; }
                public bool ShouldSerializeform10bnewCorpusYorN3()
                {
                    if (string.IsNullOrEmpty(form10bnewCorpusYorN3)) return false;
                    else return true;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewCorpusYorN4 { get; set; }
                public bool ShouldSerializeform10bnewCorpusYorN4()
                {
                    if (string.IsNullOrEmpty(form10bnewCorpusYorN4)) return false;
                    else return true;
                }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// form10bnewFCInput is an int while form10bnewFCInput1 is an Int64, so the first
            /// cannot hold values beyond about 2.1 billion. Both are always written.
            /// </summary>
            public class form10bnewCSVDetails2Json
            {
                public string form10bnewFCNatureForeign { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public int form10bnewFCInput { get; set; }
                public Int64 form10bnewFCInput1 { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Seven Int64 values plus selectedCheckbox, all always written. form10bnewLBRepayTot
            /// and form10bnewLBAutoCal are stored like the rest; nothing in the class computes
            /// them.
            /// </summary>
            public class form10bnewCSVLoanDetails3Json
            {
                public Int64 form10bnewLBbalAmt { get; set; }
                public Int64 form10bnewLBLoan { get; set; }
                public Int64 form10bnewLBAplObj { get; set; }
                public Int64 form10bnewLBRepayAmt { get; set; } 
                public Int64 form10bnewLBFinYear { get; set; }
                public Int64 form10bnewLBRepayTot { get; set; }
                public Int64 form10bnewLBAutoCal { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// Only form10bnewIntAppDate is omitted, and only when null. form10bnewIntAppCountry is
            /// an Int64 here and is written even when 0, unlike the country field of the address
            /// classes.
            /// </summary>
            public class form10bnewCSVIncomeDetails4Json
            {
                public string form10bnewIntAppName { get; set; }
                public string form10bnewIntAppTAN { get; set; }
                public Int64 form10bnewIntAppremAmt { get; set; }
                public Int64 form10bnewIntAppremOutInd { get; set; }
                public string form10bnewIntAppchr { get; set; } 
                public Int64 form10bnewIntAppCountry { get; set; }
                public string form10bnewIntAppYorNo { get; set; }
                public string form10bnewIntApprNumber { get; set; }
                public string form10bnewIntAppGen { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewIntAppDate { get; set; }
                public Int64 selectedCheckbox { get; set; }
            }
            /// <summary>
            /// The first row type here whose selectedCheckbox is dropped when 0. Its AutoCal fields
            /// are stored values like the other amounts.
            /// </summary>
            public class form10bnewCSVScheduleDetails5Json
            {
                public Int64 form10bnewDIFinYear { get; set; }
                public string form10bnewDIDate { get; set; }
                public Int64 form10bnewDIAmt { get; set; }
                public string form10bnewDIReason { get; set; }
                public Int64 form10bnewDIAmountA { get; set; }
                public Int64 form10bnewDIAmountB { get; set; }
                public Int64 form10bnewDIAutoCalC { get; set; }
                public Int64 form10bnewDIAmountD { get; set; }
                public Int64 form10bnewDIAmountE { get; set; }
                public Int64 form10bnewDIAutoCalF { get; set; }
                public Int64 selectedCheckbox { get; set; }

                /// <summary>
                /// selectedCheckbox = 0 leaves the key out, and any other value, negative included,
                /// writes it. Each later CSV row type declares the same method for its own
                /// selectedCheckbox.
                /// </summary>
                public bool ShouldSerializeselectedCheckbox() { 
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Five year/amount pairs, each member written only when non-zero; form10bnewDAFinYear
            /// has no such method and is always written. For example, Year1 = 2020 and YearAmt1 =
            /// 1000 with the other pairs at 0 writes only FinYear, Year1 and YearAmt1, plus
            /// selectedCheckbox if it is non-zero.
            /// </summary>
            public class form10bnewCSVDADetails6Json
            {
                public Int64 form10bnewDAFinYear { get; set; }
                public Int64 form10bnewDAYear1 { get; set; }
                public bool ShouldSerializeform10bnewDAYear1()
                {
                    if (form10bnewDAYear1 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYearAmt1 { get; set; }
                public bool ShouldSerializeform10bnewDAYearAmt1()
                {
                    if (form10bnewDAYearAmt1 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYear2 { get; set; }
                public bool ShouldSerializeform10bnewDAYear2()
                {
                    if (form10bnewDAYear2 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYearAmt2 { get; set; }
                public bool ShouldSerializeform10bnewDAYearAmt2()
                {
                    if (form10bnewDAYearAmt2 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYear3 { get; set; }
                public bool ShouldSerializeform10bnewDAYear3()
                {
                    if (form10bnewDAYear3 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYearAmt3 { get; set; }
                public bool ShouldSerializeform10bnewDAYearAmt3()
                {
                    if (form10bnewDAYearAmt3 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYear4 { get; set; }
                public bool ShouldSerializeform10bnewDAYear4()
                {
                    if (form10bnewDAYear4 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYearAmt4 { get; set; }
                public bool ShouldSerializeform10bnewDAYearAmt4()
                {
                    if (form10bnewDAYearAmt4 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYear5 { get; set; }
                public bool ShouldSerializeform10bnewDAYear5()
                {
                    if (form10bnewDAYear5 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewDAYearAmt5 { get; set; }
                public bool ShouldSerializeform10bnewDAYearAmt5()
                {
                    if (form10bnewDAYearAmt5 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Only form10bnewACDate (when null) and selectedCheckbox (when 0) can be left out.
            /// form10bnewACAmtB is a string among Int64 amounts and is written as a JSON string.
            /// The BalCal fields are stored, not computed.
            /// </summary>
            public class form10bnewCSVAccumulationDetails7Json
            {
                public Int64 form10bnewACFinYear { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewACDate { get; set; }
                public Int64 form10bnewACAmtA { get; set; }
                public string form10bnewACAmtB { get; set; }
                public Int64 form10bnewACAmtC { get; set; }
                public Int64 form10bnewACBalCal { get; set; }
                public Int64 form10bnewACAmtD { get; set; }
                public Int64 form10bnewACBalCalD { get; set; }
                public Int64 form10bnewACAmtE { get; set; }
                public Int64 form10bnewACAmtF { get; set; }
                public Int64 form10bnewACAmtG { get; set; }
                public Int64 form10bnewACBalCalH { get; set; }
                public Int64 form10bnewACAmtI { get; set; }
                public Int64 form10bnewACAmtJ { get; set; }
                public Int64 form10bnewACAmtK { get; set; }
                public Int64 form10bnewACBalCalL { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Uses the same five-pair layout and non-zero rules as form10bnewCSVDADetails6Json
            /// under ACA names. form10bnewACAFinYear is always written.
            /// </summary>
            public class form10bnewCSVACADetails8Json
            {
                public Int64 form10bnewACAFinYear { get; set; }
                public Int64 form10bnewACAYear1 { get; set; }
                public bool ShouldSerializeform10bnewACAYear1()
                {
                    if (form10bnewACAYear1 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYearAmt1 { get; set; }
                public bool ShouldSerializeform10bnewACAYearAmt1()
                {
                    if (form10bnewACAYearAmt1 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYear2 { get; set; }
                public bool ShouldSerializeform10bnewACAYear2()
                {
                    if (form10bnewACAYear2 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYearAmt2 { get; set; }
                public bool ShouldSerializeform10bnewACAYearAmt2()
                {
                    if (form10bnewACAYearAmt2 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYear3 { get; set; }
                public bool ShouldSerializeform10bnewACAYear3()
                {
                    if (form10bnewACAYear3 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYearAmt3 { get; set; }
                public bool ShouldSerializeform10bnewACAYearAmt3()
                {
                    if (form10bnewACAYearAmt3 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYear4 { get; set; }
                public bool ShouldSerializeform10bnewACAYear4()
                {
                    if (form10bnewACAYear4 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYearAmt4 { get; set; }
                public bool ShouldSerializeform10bnewACAYearAmt4()
                {
                    if (form10bnewACAYearAmt4 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYear5 { get; set; }
                public bool ShouldSerializeform10bnewACAYear5()
                {
                    if (form10bnewACAYear5 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 form10bnewACAYearAmt5 { get; set; }
                public bool ShouldSerializeform10bnewACAYearAmt5()
                {
                    if (form10bnewACAYearAmt5 != 0)
                        return true;
                    else
                        return false;
                }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Apart from selectedCheckbox, every field is plain and always written.
            /// form10bnewSpaActRate is an Int64, so a value with a fraction cannot be held and must
            /// be made whole before assignment.
            /// </summary>
            public class form10bnewCSVSPDetails9Json
            {
                public string form10bnewSpaName { get; set; }
                public string form10bnewSpaPan { get; set; }
                public string form10bnewSpaNatureIncome { get; set; }
                public Int64 form10bnewSpaAmount { get; set; }
                public string form10bnewSpaNatureSec { get; set; }
                public Int64 form10bnewSpaValSec { get; set; }
                public Int64 form10bnewSpaValAdSec { get; set; }
                public Int64 form10bnewSpaActRate { get; set; }
                public Int64 form10bnewSpaInterest { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Every field except selectedCheckbox is always written, including the address string
            /// declared after the method.
            /// </summary>
            public class form10bnewCSVSPbDetails10Json
            {
                public string form10bnewSPbName { get; set; }
                public string form10bnewSPbPan { get; set; }
                public string form10bnewSPbNatureAsset { get; set; }
                public string form10bnewSPbFrom { get; set; }
                public string form10bnewSPbTo { get; set; }
                public Int64 form10bnewSPbAmtRent { get; set; }
                public Int64 form10bnewSPbAdqRent { get; set; }
                public string form10bnewSPbNature { get; set; }
                public Int64 form10bnewSPbCompAmt { get; set; }
                public Int64 form10bnewSPbAdqAmt { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Declared after the ShouldSerialize method, but an ordinary always-written
                /// string: that method governs selectedCheckbox only.
                /// </summary>
                public string form10bnewSPBaddress { get; set; }
            }
            /// <summary>
            /// Name, identifier and nature texts and two Int64 amounts, all always written; only
            /// selectedCheckbox is conditional.
            /// </summary>
            public class form10bnewCSVSPcDetails11Json
            {
                public string form10bnewSpcName { get; set; }
                public string form10bnewSpcPan { get; set; }
                public string form10bnewSpcNature { get; set; }
                public string form10bnewSpcNaturePayment { get; set; }
                public string form10bnewSpcSpecify { get; set; }
                public Int64 form10bnewSpcAmtPayment { get; set; }
                public Int64 form10bnewSpcAmtRsn { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Two nature texts, each followed by Int64 amounts. Every field is stored
            /// independently and always written.
            /// </summary>
            public class form10bnewCSVSPdDetails12Json
            {
                public string form10bnewSpdName { get; set; }
                public string form10bnewSpdPan { get; set; }
                public string form10bnewSpdNature { get; set; }
                public Int64 form10bnewSpdValAmt { get; set; }
                public Int64 form10bnewSpdActAmt { get; set; }
                public Int64 form10bnewSpdAdqAmt { get; set; }
                public string form10bnewSpdNatService { get; set; }
                public Int64 form10bnewSpdActAmtsrs { get; set; }
                public Int64 form10bnewSpdAdqAmtA { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// form10bnewSpeATotAmt is not derived from form10bnewSpeANumber or
            /// form10bnewSpeAPrice: setting those to 10 and 25 leaves it at 0 until the caller
            /// assigns it.
            /// </summary>
            public class form10bnewCSVSPeDetails13Json
            {
                public string form10bnewSpeAName { get; set; }
                public string form10bnewSpeAPan { get; set; }
                public string form10bnewSpeANatureProp { get; set; }
                public string form10bnewSpeACompName { get; set; }
                public Int64 form10bnewSpeANumber { get; set; }
                public Int64 form10bnewSpeAPrice { get; set; }
                public Int64 form10bnewSpeATotAmt { get; set; }
                public Int64 form10bnewSpeAAmtAdq { get; set; }
                public string form10bnewSpeANatureDesc { get; set; }
                public Int64 form10bnewSpeAPropNum { get; set; }
                public Int64 form10bnewSpeAAmtNum { get; set; }
                public Int64 form10bnewSpeAAmtProp { get; set; }
                public Int64 form10bnewSpeAPropAdq { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// The keys use the form10bnewSpaE prefix and the address key the form10bnewSPE prefix.
            /// JSON keys are case-sensitive, so these spellings must be kept exactly.
            /// </summary>
            public class form10bnewCSVSPeDetails14Json
            {
                public string form10bnewSpaEName1 { get; set; }
                public string form10bnewSpaEPan1 { get; set; }
                public string form10bnewSpaEAssest1 { get; set; }
                public Int64 form10bnewSpaEArea { get; set; }
                public Int64 form10bnewSpaEStamp { get; set; }
                public Int64 form10bnewSpaEAmtC { get; set; }
                public Int64 form10bnewSpaEAdqC { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// An ordinary string despite its position after the method, and always written.
                /// </summary>
                public string form10bnewSPEaddress { get; set; }
            }
            /// <summary>
            /// Two nature texts followed by lettered Int64 amounts, all stored and always written.
            /// </summary>
            public class form10bnewCSVSPfDetails15Json
            {
                public string form10bnewSpfName { get; set; }
                public string form10bnewSpfPan { get; set; }
                public string form10bnewSpfNatureSold { get; set; }
                public string form10bnewSpfCompName { get; set; }
                public Int64 form10bnewSpfAmount { get; set; }
                public Int64 form10bnewSpfAmountA { get; set; }
                public Int64 form10bnewSpfAmountB { get; set; }
                public Int64 form10bnewSpfAmountC { get; set; }
                public string form10bnewSpfNatureA { get; set; }
                public Int64 form10bnewSpfAmountD { get; set; }
                public Int64 form10bnewSpfAmountE { get; set; }
                public Int64 form10bnewSpfAmountF { get; set; }
                public Int64 form10bnewSpfAmountG { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Its keys end in 2, but it is a separate class from form10bnewCSVSPfDetails15Json.
            /// Its address string, declared after the method, is always written.
            /// </summary>
            public class form10bnewCSVSPfDetails16Json
            {
                public string form10bnewSPFName2 { get; set; }
                public string form10bnewSPFPan2 { get; set; }
                public string form10bnewSPFTypeasset2 { get; set; }
                public Int64 form10bnewSPFAmt2 { get; set; }
                public Int64 form10bnewSPFStapVal2 { get; set; }
                public Int64 form10bnewSPFAmtCon2 { get; set; }
                public Int64 form10bnewSPFAdqVal2 { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
                public string form10bnewSPFaddress2 { get; set; }
            }
            /// <summary>
            /// form10bnewSPGIncAmt is a string, not an Int64, so it is written as a JSON string and
            /// any number formatting is left to the caller.
            /// </summary>
            public class form10bnewCSVSPgDetails17Json
            {
                public string form10bnewSPGName { get; set; }
                public string form10bnewSPGPan { get; set; }
                public string form10bnewSPGNatureInc { get; set; }
                public string form10bnewSPGIncAmt { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Every string and Int64 here is always written. The From and To dates are text, with
            /// no ordering check between them.
            /// </summary>
            public class form10bnewCSVSPhDetails18Json
            {
                public string form10bnewSPHNatureH { get; set; }
                public string form10bnewSPHNatureOtherH { get; set; }
                public string form10bnewSPHNameH { get; set; }
                public Int64 form10bnewSPHAmountH { get; set; }
                public string form10bnewSPHFromDate { get; set; }
                public string form10bnewSPHToDate { get; set; }
                public string form10bnewSPHNatureInvest { get; set; }
                public Int64 form10bnewSPHIncomeYear { get; set; }
                public string form10bnewSPHNameInt { get; set; }
                public string form10bnewSPHSpecifyPan { get; set; }
                public string form10bnewSPHNatureIntH { get; set; }
                public string form10bnewSPHConcName { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
                public string form10bnewSPHaddressH { get; set; }
            }
            /// <summary>
            /// Six strings, including date text, all written as null when unset. Only
            /// selectedCheckbox can be omitted.
            /// </summary>
            public class form10bnewCSVDetails19Json
            {
                public string form10bnewOthLawName { get; set; }
                public string form10bnewOthLawNature { get; set; }
                public string form10bnewOthLawDate { get; set; }
                public string form10bnewOthLawYorN { get; set; }
                public string form10bnewOthLawYes { get; set; }
                public string form10bnewOthLawDispute { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Apart from selectedCheckbox, only form10bnewTDSDisPayeeAadhar can be left out. The
            /// PAN and address strings are always written, as null when unset.
            /// </summary>
            public class form10bnewCSVDetails20Json
            {
                public string form10bnewTDSDisDate { get; set; }
                public Int64 form10bnewTDSDisAmt { get; set; }
                public string form10bnewTDSDisNaturePay { get; set; }
                public string form10bnewTDSDisPayeeName { get; set; }
                public string form10bnewTDSDisPayeePan { get; set; }
                public string form10bnewTDSDisPayeeAadhar { get; set; }
                public bool ShouldSerializeform10bnewTDSDisPayeeAadhar()
                {
                    if (string.IsNullOrEmpty(form10bnewTDSDisPayeeAadhar)) return false;
                    else return true;
                }
                public string form10bnewTDSDisaddress { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Mirrors form10bnewCSVDetails20Json with A-suffixed keys and two extra Int64 amounts.
            /// The suffix keeps its keys distinct from those of the other list.
            /// </summary>
            public class form10bnewCSVDetails20BJson
            {
                public string form10bnewTDSDisPaymentDate { get; set; }
                public Int64 form10bnewTDSDisPaymentAmt { get; set; }
                public string form10bnewTDSDisNaturePayment { get; set; }
                public string form10bnewTDSDisPayeeNameA { get; set; }
                public string form10bnewTDSDisPayeePanA { get; set; }
                public string form10bnewTDSDisPayeeAadharA { get; set; }
                public bool ShouldSerializeform10bnewTDSDisPayeeAadharA()
                {
                    if (string.IsNullOrEmpty(form10bnewTDSDisPayeeAadharA)) return false;
                    else return true;
                }
                public string form10bnewTDSDisaddressA { get; set; }
                public Int64 form10bnewTDSDisDeductAmt { get; set; }
                public Int64 form10bnewTDSDisDepositAmt { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Has the same shape as the 20 row with Sec40A key suffixes: only the Aadhar string
            /// and selectedCheckbox can be left out.
            /// </summary>
            public class form10bnewCSVDetails21Json
            {
                public string form10bnewDateSec40A { get; set; }
                public Int64 form10bnewAmtSec40A { get; set; }
                public string form10bnewNaturePaySec40A { get; set; }
                public string form10bnewNameSec40A { get; set; }
                public string form10bnewPanSec40A { get; set; }
                public string form10bnewAadharSec40A { get; set; }
                public bool ShouldSerializeform10bnewAadharSec40A()
                {
                    if (string.IsNullOrEmpty(form10bnewAadharSec40A)) return false;
                    else return true;
                }
                public string form10bnewAddressSec40A { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// A copy of the Sec40A row shape with Sec3A keys. The two are separate classes with no
            /// shared code.
            /// </summary>
            public class form10bnewCSVDetails22Json
            {
                public string form10bnewDateSec3A { get; set; }
                public Int64 form10bnewAmtSec3A { get; set; }
                public string form10bnewNaturePaySec3A { get; set; }
                public string form10bnewNameSec3A { get; set; }
                public string form10bnewPanSec3A { get; set; }
                public string form10bnewAadharSec3A { get; set; }
                public bool ShouldSerializeform10bnewAadharSec3A()
                {
                    if (string.IsNullOrEmpty(form10bnewAadharSec3A)) return false;
                    else return true;
                }
                public string form10bnewAddressSec3A { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Several YorN strings and two Int64 amounts, always written. Only the Aadhar text and
            /// selectedCheckbox are conditional.
            /// </summary>
            public class form10bnewCSVDetails23Json
            {
                public string form10bnewName269SS { get; set; }

                public string form10bnewPan269SS { get; set; }
                public string form10bnewAadhar269SS { get; set; }
                public bool ShouldSerializeform10bnewAadhar269SS()
                {
                    if (string.IsNullOrEmpty(form10bnewAadhar269SS)) return false;
                    else return true;
                }
                public string form10bnewAddress269SS { get; set; }
                public string form10bnewLoan269SS { get; set; }
                public Int64 form10bnewAmount269SS { get; set; }
                public string form10bnewYorN269SS { get; set; }
                public Int64 form10bnewAmt269SS { get; set; }
                public string form10bnewYorNCheck269SS { get; set; }
                public string form10bnewYorNAccount269SS { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Four plain fields plus selectedCheckbox. There is no Aadhar field, and nothing but
            /// selectedCheckbox can be omitted.
            /// </summary>
            public class form10bnewCSVDetails24Json
            {
                public string form10bnewName269ST { get; set; }

                public string form10bnewPan269ST { get; set; } 
                public string form10bnewAddress269ST { get; set; }
                public Int64 form10bnewAmt269ST { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// The name key ends in 269T while the other keys end in 269TA. Only
            /// form10bnewMode269TAA (when null) and selectedCheckbox (when 0) can be left out.
            /// </summary>
            public class form10bnewCSVDetails25Json
            {
                public string form10bnewName269T { get; set; }

                public string form10bnewPan269TA { get; set; }
                public string form10bnewAddress269TA { get; set; }
                public string form10bnewLoan269TA { get; set; }
                public Int64 form10bnewAmt269TA { get; set; }
                public string form10bnewModeRec269TA { get; set; }
                public string form10bnewYN269TA { get; set; }
                public string form10bnewYNSqd269TA { get; set; }
                public Int64 form10bnewAmtOut269TA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string form10bnewMode269TAA { get; set; }
                public string form10bnewActPay269TA { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Lettered Int64 amounts A to G, stored independently; nothing in the row sums or
            /// compares them.
            /// </summary>
            public class form10bnewCSVDetails26Json
            {
                public string form10bnewTDSTCSTan { get; set; }

                public string form10bnewTDSTCSSec { get; set; }

                public string form10bnewTDSTCSIfOther { get; set; }
                public Int64 form10bnewTDSTCSAmtA { get; set; }
                public Int64 form10bnewTDSTCSAmtB { get; set; }
                public Int64 form10bnewTDSTCSAmtC { get; set; }
                public Int64 form10bnewTDSTCSAmtD { get; set; }
                public Int64 form10bnewTDSTCSAmtE { get; set; }
                public Int64 form10bnewTDSTCSAmtF { get; set; }
                public Int64 form10bnewTDSTCSAmtG { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// All five strings, including both dates, are plain text written as null when unset.
            /// </summary>
            public class form10bnewCSVDetails27Json
            {
                public string form10bnewStateTan { get; set; }
                public string form10bnewStateVal { get; set; }
                public string form10bnewStateDate { get; set; }
                public string form10bnewStateDateA { get; set; }
                public string form10bnewStateYorN { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Two Int64 amounts and a date string. As elsewhere, the date is not parsed.
            /// </summary>
            public class form10bnewCSVDetails28Json
            {
                public string form10bnewInterestTan { get; set; }
                public Int64 form10bnewInterestAmount { get; set; }
                public Int64 form10bnewInterestAmountA { get; set; }
                public string form10bnewInterestDate { get; set; }
                public Int64 selectedCheckbox { get; set; }
                public bool ShouldSerializeselectedCheckbox()
                {
                    if (selectedCheckbox != 0)
                        return true;
                    else
                        return false;
                }
            }

            //Attachment
            public class attachmentDocumentJson
            {
                /// <summary>
                /// Attachment entries are plain data: every field is written each time, as 0 or
                /// null when unset. This class reads no file and computes no size or hash.
                /// </summary>
                public Int64 Docid { get; set; }
                public string contentType { get; set; }
                public string docName { get; set; }
                /// <summary>
                /// An Int64, so sizes above the int limit of about 2.1 billion fit.
                /// </summary>
                public Int64 docSize { get; set; }
                /// <summary>
                /// Text in whatever form the caller supplied. The class neither checks its length
                /// nor recomputes it against any content.
                /// </summary>
                public string docHash { get; set; }
            }
        }
    }
}
