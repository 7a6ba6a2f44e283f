/*
 * Flat JSON model for the Form 29C body: CreationInfo and Form_Details sit at the root beside the
 * form fields rather than under a wrapper. Compared with Form29C21MainJson, countryCd and stateCd
 * are numeric, sub-sectors and deduction details are lists, and each deduction item adds
 * sectionUndrDesc and selectedCheckbox. zipCd and the foreign address parts are omitted when null
 * or empty. Under default settings every other property is written, with null strings as null and
 * unset numbers as 0.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public class Form29CMainJson
    {
        public class CreationinfoJson
        {
            public string SWVersionNo { get; set; }
            public string SWCreatedBy { get; set; }
            public string JSONCreatedBy { get; set; }
            public string JSONCreationDate { get; set; }
            public string IntermediaryCity { get; set; }
        }

        public class Form_DetailsJson
        {
            public string schemaVersion { get; set; }
            public string formVersion { get; set; }
        }

        /// <summary>
        /// Deduction line; selectedCheckbox is a long, so it is written as a number, 0 when unset,
        /// not as a boolean.
        /// </summary>
        public class form29cDedDetlJson
        {
            public string sectionUndrDedcnClaimed { get; set; }
            public string sectionUndrDesc { get; set; }
            public long amount { get; set; }
            public long selectedCheckbox { get; set; }
        }

        /// <summary>
        /// Sub-sectors form a list here; a sector with none assigned writes null, and one with an
        /// empty list writes [].
        /// </summary>
        public class form29cSectorDetailsJson
        {
            public string sector { get; set; }
            public List<form29cSubSectorDetailsJson> form29cSubSectorDetails { get; set; }
        }

        public class form29cSubSectorDetailsJson
        {
            public string subSector { get; set; }
        }

        public class countryCdJson
        {
            public string countryCd { get; set; }
        }

        public CreationinfoJson CreationInfo { get; set; }
        public Form_DetailsJson Form_Details { get; set; }
        public string salutaion1 { get; set; }
        public string verPan { get; set; }
        public string verName { get; set; }
        /// <summary>
        /// countryCd and stateCd are numeric in this layout, so they are written unquoted and unset
        /// values become 0.
        /// </summary>
        public long countryCd { get; set; }
        public string addrLine1Txt { get; set; }
        public string addrLine2Txt { get; set; }
        public Int64 pinCd { get; set; }
        public Int64 postOfficeCd { get; set; }
        public Int64 localityCd { get; set; }
        public Int64 districtCd { get; set; }
        public Int64 stateCd { get; set; }
        public string zipCd { get; set; }

        /// <summary>
        /// Drops zipCd when it is null or empty; the four foreign parts below each apply the same
        /// rule on their own.
        /// </summary>
        public bool ShouldSerializezipCd()
        {
            if (string.IsNullOrEmpty(zipCd))
                return false;
            else
                return true;
        }

        public string forgnPo { get; set; }

        public bool ShouldSerializeforgnPo()
        {
            if (string.IsNullOrEmpty(forgnPo))
                return false;
            else
                return true;
        }

        public string forgnArea { get; set; }

        public bool ShouldSerializeforgnArea()
        {
            if (string.IsNullOrEmpty(forgnArea))
                return false;
            else
                return true;
        }

        public string forgnDistrict { get; set; }

        public bool ShouldSerializeforgnDistrict()
        {
            if (string.IsNullOrEmpty(forgnDistrict))
                return false;
            else
                return true;
        }

        public string forgnState { get; set; }

        public bool ShouldSerializeforgnState()
        {
            if (string.IsNullOrEmpty(forgnState))
                return false;
            else
                return true;
        }

        public List<form29cSectorDetailsJson> form29cSectorDetails { get; set; }
        public Int64 yearEnd { get; set; }
        public string salutaion2 { get; set; }
        public Int64 detailProvidedAnnx { get; set; }
        public Int64 verFinancialYear { get; set; }
        public string salutaion3 { get; set; }
        public string salutaion4 { get; set; }
        public string salutaion5 { get; set; }
        public string matterStated { get; set; }
        public string nameOfTheSignatory { get; set; }
        public string address2 { get; set; }
        public string membershipNumber { get; set; }
        public string firmRegistrationNumber { get; set; }
        public string place { get; set; }
        public string date { get; set; }
        /// <summary>
        /// dateOfAudit has no ShouldSerialize method, so an unset value is written as null.
        /// </summary>
        public string dateOfAudit { get; set; }

        public string nameOftheAssessee { get; set; }
        public string pan { get; set; }
        public string sector { get; set; }
        public Int64 assessmentYear { get; set; }
        public Int64 totalIncomeOfAssessee { get; set; }
        public Int64 incomeTaxPayable { get; set; }
        /// <summary>
        /// totalOfAll and minimumTaxTextbox exist only in this layout; nothing here derives them
        /// from the other amounts, so the caller sets each one.
        /// </summary>
        public Int64 totalOfAll { get; set; }
        public Int64 amountDeduction { get; set; }
        public Int64 deductionClaimed35AD { get; set; }
        public Int64 adjustedTotalIncome { get; set; }
        public Int64 alternateMinimumTax { get; set; }
        public Int64 minimumTaxTextbox { get; set; }

        /// <summary>
        /// A list of deduction lines, unlike the single object in Form29C21MainJson; with no
        /// NullValueHandling on it, a null list is written as null under default settings.
        /// </summary>
        public List<form29cDedDetlJson> form29cDedDetl { get; set; }
    }
}
