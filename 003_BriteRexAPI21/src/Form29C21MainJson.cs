/*
 * Nested-layout JSON model for a Form 29C body: the root holds Form29c, CreationInfo and
 * Form_Details, and Form29cJson carries the address, signatory and income fields. zipCd and the
 * foreign address parts are omitted when null or empty through ShouldSerialize methods. The
 * domestic numeric codes are Int64 and always written, as 0 when unset. Each sector entry holds a
 * single sub-sector object, and the deduction detail is one object rather than a list.
 */
using System;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public class Form29C21MainJson
    {

        public class Form29cJson
        {
            public class countryCdJson
            {
                public string countryCd { get; set; }
            }

            /// <summary>
            /// Each sector takes a single sub-sector object, so the JSON has an object under
            /// form29cSubSectorDetails where Form29CMainJson has an array.
            /// </summary>
            public class form29cSectorDetailsJson
            {
                public string sector { get; set; }
             
                public form29cSubSectorDetailsJson form29cSubSectorDetails { get; set; }
            }

            public class form29cSubSectorDetailsJson
            {
                public string subSector { get; set; }
            }

            /// <summary>
            /// One deduction entry; form29cDedDetl below holds a single instance of this type.
            /// </summary>
            public class form29cDedDetlJson
            {
                public string sectionUndrDedcnClaimed { get; set; }
                public long amount { get; set; }
            }

            public string salutaion1 { get; set; }
            public string verPan { get; set; }
            public string verName { get; set; }
            /// <summary>
            /// countryCd is a string in this layout and a long in Form29CMainJson, so the same
            /// value is written quoted here and unquoted there.
            /// </summary>
            public string countryCd { get; set; }
            public string addrLine1Txt { get; set; }
            public string addrLine2Txt { get; set; }
            /// <summary>
            /// The domestic address codes are Int64 with no guard, so a foreign address still
            /// writes pinCd, postOfficeCd, localityCd and districtCd as 0.
            /// </summary>
            public Int64 pinCd { get; set; }
            public Int64 postOfficeCd { get; set; }
            public Int64 localityCd { get; set; }
            public Int64 districtCd { get; set; }
            public string stateCd { get; set; }
            public string zipCd { get; set; }

            /// <summary>
            /// Drops zipCd when it is null or empty; the four foreign parts below follow the same
            /// rule, so a domestic address leaves out all five keys if they are blank.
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
            public string dateOfAudit { get; set; }
            public string nameOftheAssessee { get; set; }
            public string pan { get; set; }
            public string sector { get; set; }
            public Int64 assessmentYear { get; set; }
            public Int64 totalIncomeOfAssessee { get; set; }
            public Int64 incomeTaxPayable { get; set; }
            public form29cDedDetlJson form29cDedDetl { get; set; }
            public Int64 amountDeduction { get; set; }
            public Int64 deductionClaimed35AD { get; set; }
            public Int64 adjustedTotalIncome { get; set; }
            public Int64 alternateMinimumTax { get; set; }
            public Int64 detailProvidedAnnx { get; set; }
        }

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
        /// Root properties; under default settings a null one is written as null.
        /// </summary>
        public Form29cJson Form29c { get; set; }
        public CreationinfoJson CreationInfo { get; set; }
        public Form_DetailsJson Form_Details { get; set; }
    }
}
