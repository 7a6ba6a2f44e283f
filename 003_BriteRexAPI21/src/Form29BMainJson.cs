/*
 * Two JSON shapes for the same form body, serialized with Newtonsoft.Json. Form29BMainJson wraps
 * the body in a nested Form29b object beside CreationInfo and Form_Details. Form29B22MainJson puts
 * nearly the same fields at the root next to those two blocks and types clause codes as short
 * instead of string. In both, optional text fields are dropped from the output by ShouldSerialize
 * methods when null or empty, and the clause and adjustment lists carry NullValueHandling.Ignore
 * so that a null list is left out. Numeric fields are value types, so they are always written, as
 * 0 when never set.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;


namespace BriteRex.API21
{
    /// <summary>
    /// Root of the nested layout: serializing it gives three top-level keys, Form29b, CreationInfo
    /// and Form_Details, named exactly as these properties when the default contract resolver is
    /// used.
    /// </summary>
    public class Form29BMainJson
    {

        /// <summary>
        /// Form body; each property name is also its JSON key, so renaming a property changes the
        /// emitted document unless a JsonProperty name is added to keep the key.
        /// </summary>
        public class Form29bjson
        {

            /// <summary>
            /// One sector entry with its own sub-sector list; under default settings a sector with
            /// no list assigned is written with form29bSubSectorDetails as null, and an empty list
            /// is written as [].
            /// </summary>
            public class form29bSectorDetailsjson
            {

                public class form29bsubSectorDetailsjson
                {
                    public string subsector { get; set; }
                }
                public string sector { get; set; }
                public List<form29bsubSectorDetailsjson> form29bSubSectorDetails { get; set; }
            }

            /// <summary>
            /// Item for form29bAddClause; clauseCd is a string here, whereas Form29B22MainJson
            /// types the same key as short, so this layout writes the code as a quoted value and
            /// that one as a bare number.
            /// </summary>
            public class Form29baddclausejson
            {
                public string clauseCd { get; set; }
                public long clauseAmt { get; set; }
                public string clauseDesc { get; set; }
            }

            /// <summary>
            /// Same shape as the add-clause item but a separate type used only by
            /// form29bLessClause, so changing one leaves the other untouched.
            /// </summary>
            public class Form29blessclausejson
            {
                public string clauseCd { get; set; }
                public long clauseAmt { get; set; }
                public string clauseDesc { get; set; }
            }

            /// <summary>
            /// Item for form29bOthAdj, pairing free text with an amount.
            /// </summary>
            public class Form29bothadjjson
            {
                public string nature { get; set; }
                public long amt { get; set; }
            }

            public string verSalut1 { get; set; }
            public string verAssesseName { get; set; }
            public string verAssesseAddress { get; set; }
            public string verAssessePan { get; set; }
            public List<form29bSectorDetailsjson> form29bSectorDetails { get; set; }
            public Int64 assmntYr { get; set; }
            public Int64 verTaxAmt { get; set; }
            public string negtvStmntRprt { get; set; }

            /// <summary>
            /// Newtonsoft.Json looks for a method named ShouldSerialize plus the exact property
            /// name and calls it before writing that property; returning false here leaves
            /// negtvStmntRprt out of the JSON entirely when it is null or empty, instead of writing
            /// null or an empty string.
            /// </summary>
            public bool ShouldSerializenegtvStmntRprt()
            {
                if (string.IsNullOrEmpty(negtvStmntRprt))
                    return false;
                else
                    return true;
            }

            public string verName { get; set; }
            public string verMbrNum { get; set; }
            public string firmRegistrationNumber { get; set; }
            public string verAddress { get; set; }
            public string dateOfAudit { get; set; }

            /// <summary>
            /// Same rule for dateOfAudit; verPlace and verDate have no such method, so they are
            /// written even when null.
            /// </summary>
            public bool ShouldSerializedateOfAudit()
            {
                if (string.IsNullOrEmpty(dateOfAudit))
                    return false;
                else
                    return true;
            }

            public string verPlace { get; set; }
            public string verDate { get; set; }
            public string partBFlag { get; set; }
            public string partCFlag { get; set; }
            public string assesseName { get; set; }
            public string assessePan { get; set; }
            public string assesseAddress { get; set; }
            public string sector { get; set; }
            public string fyAdopCmpnyFrom { get; set; }
            public string fyAdopCmpnyTo { get; set; }
            public string ordrNo { get; set; }
            public Int64 totalInc { get; set; }
            public Int64 incTax { get; set; }
            public string scdule3ProvsnFlag { get; set; }
            public Int64 scdule3ProvsnAmt { get; set; }
            public string sameRelYearFlag { get; set; }

            /// <summary>
            /// Drops sameRelYearFlag when blank, but the paired sameRelYearAmt is a long with no
            /// guard, so an unflagged case still emits "sameRelYearAmt": 0.
            /// </summary>
            public bool ShouldSerializesameRelYearFlag()
            {
                if (string.IsNullOrEmpty(sameRelYearFlag))
                    return false;
                else
                    return true;
            }

            public long sameRelYearAmt { get; set; }
            public string sameRelYearDesc { get; set; }

            /// <summary>
            /// Example: flag null, amount never set and description null give a body that holds
            /// sameRelYearAmt 0 and neither the flag key nor the description key.
            /// </summary>
            public bool ShouldSerializesameRelYearDesc()
            {
                if (string.IsNullOrEmpty(sameRelYearDesc))
                    return false;
                else
                    return true;
            }

            public string diffRelYearFlag { get; set; }

            /// <summary>
            /// diffRelYearFlag and diffRelYearDesc follow the same omit-when-blank rule, while
            /// diffRelYearAmt between them is always written.
            /// </summary>
            public bool ShouldSerializediffRelYearFlag()
            {
                if (string.IsNullOrEmpty(diffRelYearFlag))
                    return false;
                else
                    return true;
            }

            public long diffRelYearAmt { get; set; }
            public string diffRelYearDesc { get; set; }

            public bool ShouldSerializediffRelYearDesc()
            {
                if (string.IsNullOrEmpty(diffRelYearDesc))
                    return false;
                else
                    return true;
            }

            public Int64 profitAmt { get; set; }
            public Int64 addTotalAmt { get; set; }

            /// <summary>
            /// NullValueHandling.Ignore omits the key only when the list is null; an empty list is
            /// still written as [], so whether the key is absent or empty depends on what the
            /// caller assigns.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Form29baddclausejson> form29bAddClause { get; set; }

            public Int64 lessTotalAmt { get; set; }

            /// <summary>
            /// Same null handling as form29bAddClause: null omits the key and an empty list writes
            /// [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Form29blessclausejson> form29bLessClause { get; set; }

            public Int64 adj2aAmt { get; set; }
            public Int64 adj2cAmt { get; set; }
            public Int64 aggBEAmt { get; set; }
            public Int64 aggFAmt { get; set; }
            public Int64 bookProfitAmt { get; set; }
            public string ifscFlag { get; set; }
            /// <summary>
            /// taxRate is the one floating-point field; it is written as a JSON number even when it
            /// is 0.
            /// </summary>
            public double taxRate { get; set; }
            public Int64 pctBookProfitAmt { get; set; }
            public Int64 totTaxAmt { get; set; }
            public string convYear { get; set; }

            /// <summary>
            /// convYear and convgDt are each checked on their own, so either one can appear in the
            /// output without the other.
            /// </summary>
            public bool ShouldSerializeconvYear()
            {
                if (string.IsNullOrEmpty(convYear))
                    return false;
                else
                    return true;
            }

            public string convgDt { get; set; }

            public bool ShouldSerializeconvgDt()
            {
                if (string.IsNullOrEmpty(convgDt))
                    return false;
                else
                    return true;
            }

            public Int64 compIncmCrAmt { get; set; }
            public Int64 compIncmDbAmt { get; set; }
            public Int64 compIncmIncAmt { get; set; }
            public Int64 compIncmDecAmt { get; set; }
            public Int64 ncaIncAmt { get; set; }
            public Int64 ncaDecAmt { get; set; }
            public Int64 subTotAmt { get; set; }
            public Int64 revSurAmt { get; set; }
            public Int64 eqtyGlAmt { get; set; }
            public Int64 agg2aAmt { get; set; }
            public Int64 partbAdj2aAmt { get; set; }
            public string partcConvgYear { get; set; }

            /// <summary>
            /// The Part C year and date copies use the same independent omit-when-blank rule as
            /// convYear and convgDt.
            /// </summary>
            public bool ShouldSerializepartcConvgYear()
            {
                if (string.IsNullOrEmpty(partcConvgYear))
                    return false;
                else
                    return true;
            }

            public string partcConvgDt { get; set; }

            public bool ShouldSerializepartcConvgDt()
            {
                if (string.IsNullOrEmpty(partcConvgDt))
                    return false;
                else
                    return true;
            }

            public Int64 partcOthEqtyAmt { get; set; }
            public Int64 partcCapResvAmt { get; set; }
            public Int64 partcSecPrmResvAmt { get; set; }
            public Int64 partcOthCompIncmAmt { get; set; }
            public Int64 partcRevSurAmt { get; set; }
            public Int64 partcEqtyGlAmt { get; set; }
            public Int64 partcPropAdjAmt { get; set; }
            public Int64 partcD15AdjAmt { get; set; }
            public Int64 partcD13AdjAmt { get; set; }
            public Int64 partcOthAdjTotal { get; set; }

            /// <summary>
            /// A null list omits form29bOthAdj; partcOthAdjTotal above is a separate stored value
            /// that nothing here computes from this list, so whoever fills one has to keep the
            /// other consistent.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Form29bothadjjson> form29bOthAdj { get; set; }

            public Int64 partcTotAmt { get; set; }
            public Int64 partcAdj2cAamt { get; set; }
            public Int64 partcTotTransAmt { get; set; }
            public Int64 partcAggAdjAmt { get; set; }
            public Int64 partcCurrYearAdjAmt { get; set; }
            public Int64 partcSubYearAdjAmt { get; set; }
        }

        /// <summary>
        /// Creation details written as a sibling of Form29b; its strings have no guards, so any
        /// left unset appear as null.
        /// </summary>
        public class Creationinfojson
        {
            public string SWVersionNo { get; set; }
            public string SWCreatedBy { get; set; }
            public string JSONCreatedBy { get; set; }
            public string JSONCreationDate { get; set; }
            public string IntermediaryCity { get; set; }
        }

        /// <summary>
        /// Schema and form version strings, also a sibling block; nothing in this class checks them
        /// against the body.
        /// </summary>
        public class Form_Detailsjson
        {
            public string schemaVersion { get; set; }
            public string formVersion { get; set; }
        }

        /// <summary>
        /// The three root properties; under default serializer settings a null one is written as
        /// null rather than omitted.
        /// </summary>
        public Form29bjson Form29b { get; set; }
        public Creationinfojson CreationInfo { get; set; }
        public Form_Detailsjson Form_Details { get; set; }
    }

    /// <summary>
    /// Flat layout: CreationInfo and Form_Details sit beside the body fields at the root instead of
    /// under a Form29b wrapper, so the same data serializes to a different document shape. Its
    /// nested types mirror those of Form29BMainJson but are distinct types, so instances cannot be
    /// passed between the two layouts without copying field by field. It also adds caudin and has
    /// no verAssesseName, verAssesseAddress or verAssessePan.
    /// </summary>
    public class Form29B22MainJson
    {
        public class form29bSectorDetailsjson
        {
            public class form29bsubSectorDetailsjson
            {
                public string subsector { get; set; }
            }
            public string sector { get; set; }
            public List<form29bsubSectorDetailsjson> form29bSubSectorDetails { get; set; }
        }

        public class Form29baddclausejson
        {
            /// <summary>
            /// A short clauseCd is written as a bare JSON number, and an unset code is written as 0
            /// rather than left out.
            /// </summary>
            public short clauseCd { get; set; }
            public Int64 clauseAmt { get; set; }
            public string clauseDesc { get; set; }
        }

        public class Form29blessclausejson
        {
            public short clauseCd { get; set; }
            public Int64 clauseAmt { get; set; }
            public string clauseDesc { get; set; }
        }

        public class Form29bothadjjson
        {
            public string nature { get; set; }
            public Int64 amt { get; set; }
        }

        public class Creationinfojson
        {
            public string SWVersionNo { get; set; }
            public string SWCreatedBy { get; set; }
            public string JSONCreatedBy { get; set; }
            public string JSONCreationDate { get; set; }
            public string IntermediaryCity { get; set; }
        }

        public class Form_Detailsjson
        {
            public string schemaVersion { get; set; }
            public string formVersion { get; set; }
        }

        public Creationinfojson CreationInfo { get; set; }
        public Form_Detailsjson Form_Details { get; set; }
        public string verSalut1 { get; set; }
        public List<form29bSectorDetailsjson> form29bSectorDetails { get; set; }
        public Int64 assmntYr { get; set; }
        public Int64 verTaxAmt { get; set; }
        public string negtvStmntRprt { get; set; }

        /// <summary>
        /// Same omit-when-blank rule as in the nested layout.
        /// </summary>
        public bool ShouldSerializenegtvStmntRprt()
        {
            if (string.IsNullOrEmpty(negtvStmntRprt))
                return false;
            else
                return true;
        }

        public string verName { get; set; }
        public string verMbrNum { get; set; }
        public string firmRegistrationNumber { get; set; }
        public string verAddress { get; set; }
        /// <summary>
        /// dateOfAudit has no ShouldSerialize method in this layout, so unlike Form29BMainJson it
        /// is written as null when unset.
        /// </summary>
        public string dateOfAudit { get; set; }
        public string caudin { get; set; }

        /// <summary>
        /// caudin exists only in this layout and is left out of the JSON when it is null or empty.
        /// </summary>
        public bool ShouldSerializecaudin()
        {
            if (string.IsNullOrEmpty(caudin))
                return false;
            else
                return true;
        }

        public string verPlace { get; set; }
        public string verDate { get; set; }
        public string partBFlag { get; set; }
        public string partCFlag { get; set; }
        public string assesseName { get; set; }
        public string assessePan { get; set; }
        public string assesseAddress { get; set; }
        public string sector { get; set; }
        public string fyAdopCmpnyFrom { get; set; }
        public string fyAdopCmpnyTo { get; set; }
        public string ordrNo { get; set; }
        public Int64 totalInc { get; set; }
        public Int64 incTax { get; set; }
        public string scdule3ProvsnFlag { get; set; }
        public Int64 scdule3ProvsnAmt { get; set; }
        public string sameRelYearFlag { get; set; }

        public bool ShouldSerializesameRelYearFlag()
        {
            if (string.IsNullOrEmpty(sameRelYearFlag))
                return false;
            else
                return true;
        }

        public Int64 sameRelYearAmt { get; set; }
        public string sameRelYearDesc { get; set; }

        public bool ShouldSerializesameRelYearDesc()
        {
            if (string.IsNullOrEmpty(sameRelYearDesc))
                return false;
            else
                return true;
        }

        public string diffRelYearFlag { get; set; }

        public bool ShouldSerializediffRelYearFlag()
        {
            if (string.IsNullOrEmpty(diffRelYearFlag))
                return false;
            else
                return true;
        }

        public Int64 diffRelYearAmt { get; set; }
        public string diffRelYearDesc { get; set; }

        public bool ShouldSerializediffRelYearDesc()
        {
            if (string.IsNullOrEmpty(diffRelYearDesc))
                return false;
            else
                return true;
        }

        public Int64 profitAmt { get; set; }
        public Int64 addTotalAmt { get; set; }

        /// <summary>
        /// Lists of the short-coded clause items; null omits the key and an empty list writes [].
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form29baddclausejson> form29bAddClause { get; set; }

        public Int64 lessTotalAmt { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form29blessclausejson> form29bLessClause { get; set; }

        public Int64 adj2aAmt { get; set; }
        public Int64 adj2cAmt { get; set; }
        public Int64 aggBEAmt { get; set; }
        public Int64 aggFAmt { get; set; }
        public Int64 bookProfitAmt { get; set; }
        public string ifscFlag { get; set; }
        public double taxRate { get; set; }
        public Int64 pctBookProfitAmt { get; set; }
        public Int64 totTaxAmt { get; set; }
        public string convYear { get; set; }

        public bool ShouldSerializeconvYear()
        {
            if (string.IsNullOrEmpty(convYear))
                return false;
            else
                return true;
        }

        public string convgDt { get; set; }

        public bool ShouldSerializeconvgDt()
        {
            if (string.IsNullOrEmpty(convgDt))
                return false;
            else
                return true;
        }

        public Int64 compIncmCrAmt { get; set; }
        public Int64 compIncmDbAmt { get; set; }
        public Int64 compIncmIncAmt { get; set; }
        public Int64 compIncmDecAmt { get; set; }
        public Int64 ncaIncAmt { get; set; }
        public Int64 ncaDecAmt { get; set; }
        public Int64 subTotAmt { get; set; }
        public Int64 revSurAmt { get; set; }
        public Int64 eqtyGlAmt { get; set; }
        public Int64 agg2aAmt { get; set; }
        public Int64 partbAdj2aAmt { get; set; }
        public string partcConvgYear { get; set; }

        public bool ShouldSerializepartcConvgYear()
        {
            if (string.IsNullOrEmpty(partcConvgYear))
                return false;
            else
                return true;
        }

        public string partcConvgDt { get; set; }

        public bool ShouldSerializepartcConvgDt()
        {
            if (string.IsNullOrEmpty(partcConvgDt))
                return false;
            else
                return true;
        }

        public Int64 partcOthEqtyAmt { get; set; }
        public Int64 partcCapResvAmt { get; set; }
        public Int64 partcSecPrmResvAmt { get; set; }
        public Int64 partcOthCompIncmAmt { get; set; }
        public Int64 partcRevSurAmt { get; set; }
        public Int64 partcEqtyGlAmt { get; set; }
        public Int64 partcPropAdjAmt { get; set; }
        public Int64 partcD15AdjAmt { get; set; }
        public Int64 partcD13AdjAmt { get; set; }
        public Int64 partcOthAdjTotal { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Form29bothadjjson> form29bOthAdj { get; set; }

        public Int64 partcTotAmt { get; set; }
        public Int64 partcAdj2cAamt { get; set; }
        public Int64 partcTotTransAmt { get; set; }
        public Int64 partcAggAdjAmt { get; set; }
        public Int64 partcCurrYearAdjAmt { get; set; }
        public Int64 partcSubYearAdjAmt { get; set; }
    }
}
