/*
 * Models a form submission as a flat set of JSON fields plus nested detail classes, for
 * serialization with Newtonsoft.Json. Optional text fields are paired with ShouldSerialize
 * methods, which Newtonsoft finds by naming convention; when one returns false, the property is
 * left out of the output. The detail lists use NullValueHandling.Ignore, so a null list is omitted
 * while an empty list is still written. Amounts are long, so they hold only whole numbers;
 * interestRate is the only double. Flags are plain strings with no checked set of values.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public class Form10BMainJson
    {
        public CreationinfoJson CreationInfo { get; set; }
        public Form_DetailsJson Form_Details { get; set; }
        public string verSalut1 { get; set; }
        public string trustName { get; set; }
        public string trustPan { get; set; }
        /// <summary>
        /// Unlike accDt, auditDt and verDt, which are strings, this value is a long, so it is
        /// always written, as 0 when unset.
        /// </summary>
        public long plaDt { get; set; }
        public string verSalut2 { get; set; }
        public string trustInst9Flag { get; set; }
        public string verSalut3 { get; set; }
        public string comments { get; set; }
        /// <summary>
        /// Newtonsoft calls a method named ShouldSerialize plus the exact property name; returning
        /// false drops comments from the JSON, so both null and the empty string produce no key at
        /// all.
        /// </summary>
        public bool ShouldSerializecomments()
        {
            if (string.IsNullOrEmpty(comments))
                return false;
            else
                return true;
        }

        public string trustInst10Flag { get; set; }
        public string accPlace { get; set; }
        public string accDt { get; set; }
        public string auditDt { get; set; }
        public string CAAddress { get; set; }
        /// <summary>
        /// CAAddress appears only when it holds at least one character; a string made only of
        /// spaces still counts as present and is written.
        /// </summary>
        public bool ShouldSerializeCAAddress()
        {
            if (string.IsNullOrEmpty(CAAddress))
                return false;
            else
                return true;
        }

        public string FirmName { get; set; }
        public bool ShouldSerializeFirmName()
        {
            if (string.IsNullOrEmpty(FirmName))
                return false;
            else
                return true;
        }

        /// <summary>
        /// Value-type amounts like this one have no ShouldSerialize partner, so they are written
        /// even when left at 0.
        /// </summary>
        public long prevYrAmt { get; set; }
        public string trustInst1Flag { get; set; }
        public string expSecFlag { get; set; }
        public long prevDeemRegAmt { get; set; }
        public long charityType { get; set; }
        public long charitypartType { get; set; }
        public long setRegAmt { get; set; }
        public string eligExmptIncmFlag { get; set; }
        /// <summary>
        /// NullValueHandling.Ignore omits this list only when it is null; an empty list is still
        /// written as an empty array.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmEligexmptincmDetailsJson> form10bApplnIncmEligexmptincmDetails { get; set; }
        public long addnSetAmt { get; set; }
        public string depSecFlag { get; set; }
        public string depSecTxt { get; set; }
        /// <summary>
        /// If this method is renamed, or its casing stops matching depSecTxt exactly, Newtonsoft no
        /// longer calls it, and the property is written even when empty.
        /// </summary>
        public bool ShouldSerializedepSecTxt()
        {
            if (string.IsNullOrEmpty(depSecTxt))
                return false;
            else
                return true;
        }

        public string deemIncmFlag { get; set; }
        /// <summary>
        /// The amount is always written, even when deemIncmTxt is omitted, because only the text
        /// has an omit rule.
        /// </summary>
        public long deemIncmAmt { get; set; }
        public string deemIncmTxt { get; set; }
        public bool ShouldSerializedeemIncmTxt()
        {
            if (string.IsNullOrEmpty(deemIncmTxt))
                return false;
            else
                return true;
        }

        public string nonCharRegFlag { get; set; }
        public long nonCharRegAmt { get; set; }
        public string nonCharRegTxt { get; set; }
        public bool ShouldSerializenonCharRegTxt()
        {
            if (string.IsNullOrEmpty(nonCharRegTxt))
                return false;
            else
                return true;
        }

        public string invstDepFlag { get; set; }
        public long invstDepAmt { get; set; }
        public string invstDepTxt { get; set; }
        public bool ShouldSerializeinvstDepTxt()
        {
            if (string.IsNullOrEmpty(invstDepTxt))
                return false;
            else
                return true;
        }

        public string nonUtlFlag { get; set; }
        public long nonUtlAmt { get; set; }
        public string nonUtlTxt { get; set; }
        public bool ShouldSerializenonUtlTxt()
        {
            if (string.IsNullOrEmpty(nonUtlTxt))
                return false;
            else
                return true;
        }

        public string trustInst2Flag { get; set; }
        public string prevLentFlag { get; set; }
        /// <summary>
        /// Each flag-and-list pair below follows the same pattern: the string flag is always
        /// written, and the detail list disappears only when it is null. Nothing here checks that
        /// the flag and the list agree.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmPrevlentDetailsJson> form10bApplnIncmPrevlentDetails { get; set; }
        public string trustInst3Flag { get; set; }
        public string compChgFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmCompchgDetailsJson> form10bApplnIncmCompchgDetails { get; set; }
        public string pymtFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmPymtDetailsJson> form10bApplnIncmPymtDetails { get; set; }
        public string trustInst4Flag { get; set; }
        public string remCompFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmRemcompDetailsJson> form10bApplnIncmRemcompDetails { get; set; }
        public string trustInst5Flag { get; set; }
        public string conPaidFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmConpaidDetailsJson> form10bApplnIncmConpaidDetails { get; set; }
        public string trustInst6Flag { get; set; }
        public string conRecvFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmConrecvDetailsJson> form10bApplnIncmConrecvDetails { get; set; }
        public string trustInst7Flag { get; set; }
        public string divFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmDivDetailsJson> form10bApplnIncmDivDetails { get; set; }
        public string trustInst8Flag { get; set; }
        public string incmPropAppFlag { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bApplnIncmIncmpropappDetailsJson> form10bApplnIncmIncmpropappDetails { get; set; }
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<form10bInvestmentDetailsJson> form10bInvestmentDetails { get; set; }
        /// <summary>
        /// totInvstAmt and totIncmInvstAmt are stored values, not sums over
        /// form10bInvestmentDetails; nothing here recomputes them when the list changes.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public long totInvstAmt { get; set; }
        public long totIncmInvstAmt { get; set; }
        public string verName { get; set; }
        public string verRegNum { get; set; }
        public string verFirmRegNum { get; set; }
        public string verUnqDocId { get; set; }
        /// <summary>
        /// verUnqDocId is dropped when null or empty, while verName, verRegNum, verFirmRegNum,
        /// verPlace and verDt have no such rule and follow the serializer's own null setting.
        /// </summary>
        public bool ShouldSerializeverUnqDocId()
        {
            if (string.IsNullOrEmpty(verUnqDocId))
                return false;
            else
                return true;
        }

        public string verPlace { get; set; }
        public string verDt { get; set; }

        /// <summary>
        /// Describes one investee: its name, an address, a list of share holdings, share and amount
        /// totals, and two flags.
        /// </summary>
        public class form10bInvestmentDetailsJson
        {
            public string concernName { get; set; }
            public form10bInvesteeAddressComponentJson form10bInvesteeAddressComponent { get; set; }
            public List<form10bInvestmentCompanyDetailsJson> form10bInvestmentCompanyDetails { get; set; }
            public long totalEquityShares { get; set; }
            public long totalPreferentialShares { get; set; }
            public long totalSweatEquityShares { get; set; }
            public long invstAmount { get; set; }
            public long incomeInvstAmount { get; set; }
            public string prevExcFlag { get; set; }
            /// <summary>
            /// This flag defaults to "N", so a new entry is written with that value unless the
            /// caller sets another.
            /// </summary>
            public string concernCompFlag { get; set; } = "N";
            /// <summary>
            /// The address keeps coded numeric fields and free-text foreign fields side by side;
            /// each optional field carries its own omit rule, so unused parts do not appear in the
            /// output.
            /// </summary>
            public class form10bInvesteeAddressComponentJson
            {
                /// <summary>
                /// country and addrLine1 have no omit rule, so country is written as 0 when unset.
                /// </summary>
                public long country { get; set; }
                public string addrLine1 { get; set; }
                public string addrLine2 { get; set; }
                public bool ShouldSerializeaddrLine2()
                {
                    if (string.IsNullOrEmpty(addrLine2))
                        return false;
                    else
                        return true;
                }

                public long pincode { get; set; }
                /// <summary>
                /// Numeric parts are omitted only when exactly 0: a pincode of 560001 is written
                /// and 0 is dropped, while a negative value would still be written.
                /// </summary>
                public bool ShouldSerializepincode()
                {
                    if (pincode != 0)
                        return true;
                    else
                        return false;
                }

                public long postOffice { get; set; }
                public bool ShouldSerializepostOffice()
                {
                    if (postOffice != 0)
                        return true;
                    else
                        return false;
                }

                public long locality { get; set; }
                public bool ShouldSerializelocality()
                {
                    if (locality != 0)
                        return true;
                    else
                        return false;
                }

                public long district { get; set; }
                public bool ShouldSerializedistrict()
                {
                    if (district != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// state is an int while the other coded parts are long; its omit rule is the same
                /// zero check.
                /// </summary>
                public int state { get; set; }
                public bool ShouldSerializestate()
                {
                    if (state != 0)
                        return true;
                    else
                        return false;
                }

                public string zipcode { get; set; }
                public bool ShouldSerializezipcode()
                {
                    // The foreign text parts use the string check instead, so null or empty drops
                    // the key.
                    if (string.IsNullOrEmpty(zipcode))
                        return false;
                    else
                        return true;
                }

                public string foreignPostOffice { get; set; }
                public bool ShouldSerializeforeignPostOffice()
                {
                    if (string.IsNullOrEmpty(foreignPostOffice))
                        return false;
                    else
                        return true;
                }

                public string foreignLocality { get; set; }
                public bool ShouldSerializeforeignLocality()
                {
                    if (string.IsNullOrEmpty(foreignLocality))
                        return false;
                    else
                        return true;
                }

                public string foreignDistrict { get; set; }
                public bool ShouldSerializeforeignDistrict()
                {
                    if (string.IsNullOrEmpty(foreignDistrict))
                        return false;
                    else
                        return true;
                }

                public string foreignState { get; set; }
                public bool ShouldSerializeforeignState()
                {
                    if (string.IsNullOrEmpty(foreignState))
                        return false;
                    else
                        return true;
                }

            }


            /// <summary>
            /// Describes one share holding; sharesClass is a plain int code with no range checked
            /// here.
            /// </summary>
            public class form10bInvestmentCompanyDetailsJson
            {
                public long sharesNum { get; set; }
                public int sharesClass { get; set; }
            }
        }

        public class form10bApplnIncmIncmpropappDetailsJson
        {
            public string perName { get; set; }
            public long incomeAmount { get; set; }
            public string incomeDetails { get; set; }
        }

        /// <summary>
        /// The four detail types that have remarks share one shape: a person name, an amount, and
        /// optional remarks that are dropped when null or empty.
        /// </summary>
        public class form10bApplnIncmDivDetailsJson
        {
            public string perName { get; set; }
            public long incomeAmount { get; set; }
            public string remarks { get; set; }
            public bool ShouldSerializeremarks()
            {
                if (string.IsNullOrEmpty(remarks))
                    return false;
                else
                    return true;
            }
        }

        public class form10bApplnIncmConrecvDetailsJson
        {
            public string perName { get; set; }
            public long incomeAmount { get; set; }
            public string remarks { get; set; }
            public bool ShouldSerializeremarks()
            {
                if (string.IsNullOrEmpty(remarks))
                    return false;
                else
                    return true;
            }
        }

        public class form10bApplnIncmConpaidDetailsJson
        {
            public string perName { get; set; }
            public long incomeAmount { get; set; }
            public string remarks { get; set; }
            public bool ShouldSerializeremarks()
            {
                if (string.IsNullOrEmpty(remarks))
                    return false;
                else
                    return true;
            }
        }

        public class form10bApplnIncmRemcompDetailsJson
        {
            public string perName { get; set; }
            public long incomeAmount { get; set; }
            public string remarks { get; set; }
            public bool ShouldSerializeremarks()
            {
                if (string.IsNullOrEmpty(remarks))
                    return false;
                else
                    return true;
            }
        }

        /// <summary>
        /// This detail type and the next two hold only text and an amount, and both are always
        /// written.
        /// </summary>
        public class form10bApplnIncmPymtDetailsJson
        {
            public string incomeDetails { get; set; }
            public long incomeAmount { get; set; }
        }

        public class form10bApplnIncmCompchgDetailsJson
        {
            public string incomeDetails { get; set; }
            public long incomeAmount { get; set; }
        }

        public class form10bApplnIncmEligexmptincmDetailsJson
        {
            public string incomeDetails { get; set; }
            public long incomeAmount { get; set; }
        }
        public class form10bApplnIncmPrevlentDetailsJson
        {
            public long incomeAmount { get; set; }
            /// <summary>
            /// This is the only double in the model, so fractional rates such as 7.5 keep their
            /// decimals, whereas the amounts elsewhere are whole numbers.
            /// </summary>
            public double interestRate { get; set; }
            public string natureOfSecurity { get; set; }
            public string remarks { get; set; }
            public bool ShouldSerializeremarks()
            {
                if (string.IsNullOrEmpty(remarks))
                    return false;
                else
                    return true;
            }
        }

        /// <summary>
        /// Holds metadata about who created the JSON and with which software; every field is a
        /// string, including the creation date, so no date format is enforced here.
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
        /// schemaVersion and formVersion are plain strings and are written exactly as given.
        /// </summary>
        public class Form_DetailsJson
        {
            public string schemaVersion { get; set; }
            public string formVersion { get; set; }
        }
    }
}
