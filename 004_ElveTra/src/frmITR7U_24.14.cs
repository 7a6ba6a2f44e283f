/*
 * Copies the general-information section (PartA_GEN2) of an already deserialized ITR7Json object
 * into the form's combo boxes, text boxes, masked date boxes and spread sheet grids. Flag strings
 * become display words and dates are reformatted to dd/MM/yyyy. Each repeating list is written row
 * by row into its own sheet, which is grown as rows are filled. Every list loop uses the
 * form-level counter i, resetting it to 0 first, so the loops must run one after another. Most
 * blocks are guarded by a null check on their source, so a missing section leaves its controls as
 * they were.
 */
using System;
using System.Runtime.Versioning;
using System.Security.Authentication;
using System.Security.Cryptography;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// ITR7 is passed by ref but only read here. ITR7.PartA_GEN2 itself is dereferenced without
        /// a check, so it must be non-null before this is called.
        /// </summary>
        private void ImportSchedulePartA_Gen2(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Only the two flag lines at the end of this block run without their own null check.
            // If OtherDetailsFor7 is null, none of the controls in this block change.
            if ((ITR7.PartA_GEN2.OtherDetailsFor7 is object))
            {
                if ((ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 is object))
                {
                    // This flag maps three ways: "Y" shows "Yes", "N" shows "No", and anything
                    // else leaves the combo blank. CompareString with false compares
                    // case-sensitively, so "y" also gives a blank combo.
                    if ((Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "Y", false) == 0))
                    {
                        cboPublicUtility.Text = "Yes";
                    }
                    else if ((Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "N", false) == 0))
                    {
                        cboPublicUtility.Text = "No";
                    }
                    else
                    {
                        cboPublicUtility.Text = "";
                    }

                    // The IIf mappings from here on map two ways. Only an exact "Y" shows "Yes".
                    // "N", any other text and null (CompareString treats null as an empty string)
                    // all show "No".
                    cboCommercial.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15, "Y", false) == 0, "Yes", "No"));
                    txtPercntNatOfTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade);
                    cboAnnualReceipt.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15, "Y", false) == 0, "Yes", "No"));
                    // PercntAnyTrade is written only when present, so an absent value keeps
                    // whatever the text box already held.
                    if ((ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade is object))
                    {
                        txtPercntAnyTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade);
                    }

                    if ((ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst is object))
                    {
                        // i is a form field, not a local, so it must be reset before each loop to
                        // start filling at row 0.
                        i = 0;
                        foreach (var instDtl in ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst)
                        {
                            // This growth test compares the list's Count, not the index i, with
                            // RowCount - 1. While Count stays at least RowCount - 1, a row is
                            // added on every pass. For example, with Count 2 and RowCount 2, the
                            // first pass checks 2 ≥ 1 and RowCount becomes 3; the second pass
                            // checks 2 ≥ 2 and RowCount becomes 4.
                            if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Count >= sprOtherDetailB1_Sheet1.RowCount - 1)
                            {
                                this.sprOtherDetailB1_Sheet1.RowCount += 1;
                            }

                            this.sprOtherDetailB1_Sheet1.Cells[i, 0].Text = instDtl.NameOfTheInstitution;
                            // The receipts amount goes through Value rather than Text, so the cell
                            // receives the object itself instead of a string.
                            this.sprOtherDetailB1_Sheet1.Cells[i, 1].Value = instDtl.AggregateAnnualReceipts;
                            i += 1;
                        }
                    }
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr is object))
                {
                    cboChangeInActivitiesDuringYr.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag is object))
                {

                    // Part B3 (IA)
                    cboPartB3Ia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag, "Y", false) == 0, "Yes", "No"));
                }

                // The three violation flags fill the combos that follow Ia in order: sub-clause i
                // goes to Ib, sub-clause ii to Ic and sub-section 1 to Id.
                if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag is object))
                {
                    cboPartB3Ib.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag is object))
                {
                    cboPartB3Ic.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag is object))
                {
                    cboPartB3Id.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange is object))
                {
                    // Only null is checked here, unlike the audit dates below, which also pass
                    // Information.IsDate. DateOfChange must therefore be text that
                    // Conversions.ToDate can parse. The result is shown with a two-digit day and
                    // month and a four-digit year.
                    mskDateOfChange.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange), "dd/MM/yyyy");
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A is object))
                {
                    cboFreshRegSec12A.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA is object))
                {
                    cboFreshRegGrantedUs12AA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA, "Y", false) == 0, "Yes", "No"));
                }

                if ((ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg is object))
                {
                    mskDateOfFreshReg.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg), "dd/MM/yyyy");
                }

                // Both flags are read without a null check, so a missing value shows "No".
                // cbo22provisionFlag takes its value from ProvisionsSec1310Applcbl.
                cboFirstReturnFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag, "Y", false) == 0, "Yes", "No"));
                cbo22provisionFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl, "Y", false) == 0, "Yes", "No"));
            }

            if ((ITR7.PartA_GEN2.AuditDetails is object))
            {
                // The 44AB liability combo is set only when AuditDetails exists, even though
                // LiableSec44ABflg sits directly on PartA_GEN2.
                cboAuditYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0, "Yes", "No"));
                i = 0;
                foreach (var aud in ITR7.PartA_GEN2.AuditDetails)
                {
                    // This uses the same Count-based growth test as the receipts grid above.
                    if (ITR7.PartA_GEN2.AuditDetails.Count >= sprAuditDetails_Sheet1.RowCount - 1)
                    {
                        this.sprAuditDetails_Sheet1.RowCount += 1;
                    }

                    this.sprAuditDetails_Sheet1.Cells[i, 0].Text = aud.AuditedSection;
                    this.sprAuditDetails_Sheet1.Cells[i, 1].Value = aud.AuditFlag;
                    // Information.IsDate keeps an empty or unparseable audit date from reaching
                    // Conversions.ToDate. Such a cell keeps its previous text.
                    if (Information.IsDate(aud.DateOfAudit))
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(aud.DateOfAudit), "dd/MM/yyyy");
                    }

                    this.sprAuditDetails_Sheet1.Cells[i, 3].Text = aud.AuditorName;
                    this.sprAuditDetails_Sheet1.Cells[i, 4].Text = aud.AuditorMemNo;
                    if (aud.AudFrmName is object)
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 5].Text = aud.AudFrmName;
                    }

                    this.sprAuditDetails_Sheet1.Cells[i, 6].Text = aud.AudFrmPAN;
                    if (Information.IsDate(aud.AuditDate))
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(aud.AuditDate), "dd/MM/yyyy");
                    }

                    // AuditReportFurnishDate is null-checked before IsDate, and the &&
                    // short-circuit keeps IsDate from running on null.
                    if (aud.AuditReportFurnishDate is object && Information.IsDate(aud.AuditReportFurnishDate))
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 8].Text = Strings.Format(Conversions.ToDate(aud.AuditReportFurnishDate), "dd/MM/yyyy");
                    }

                    // The optional texts (description, firm Aadhaar) are copied only when present,
                    // so earlier cell text survives when they are absent.
                    if (aud.OtherSectionDesc is object)
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 9].Text = aud.OtherSectionDesc;
                    }

                    if (aud.AudFrmAadhaar is object)
                    {
                        this.sprAuditDetails_Sheet1.Cells[i, 10].Text = aud.AudFrmAadhaar;
                    }

                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails is object))
            {
                i = 0;
                foreach (var actDtl in ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails)
                {
                    // This loop and the ones below grow their sheet by index. A row is added once
                    // i reaches RowCount - 1, which keeps one empty row after the last filled one.
                    // For example, with RowCount 2 and three items, i=0 adds nothing, i=1 raises
                    // RowCount to 3 and i=2 raises it to 4. Rows 0 to 2 are filled and row 3 stays
                    // empty.
                    if (i >= sprOtherAudit_Sheet1.RowCount - 1)
                    {
                        this.sprOtherAudit_Sheet1.RowCount += 1;
                    }

                    // AuditedAct and AuditedActOther are assigned through Value, so the cell gets
                    // the raw object instead of a converted string.
                    this.sprOtherAudit_Sheet1.Cells[i, 0].Value = actDtl.AuditedAct;
                    this.sprOtherAudit_Sheet1.Cells[i, 1].Value = actDtl.AuditedActOther;
                    this.sprOtherAudit_Sheet1.Cells[i, 2].Text = actDtl.AuditedSection;
                    if (Information.IsDate(actDtl.DateOfAudit))
                    {
                        this.sprOtherAudit_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(actDtl.DateOfAudit), "dd/MM/yyyy");
                    }

                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.PartnerOrMemberInfo is object))
            {
                i = 0;
                foreach (var partnerDtl in ITR7.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (i >= sprMember_Sheet1.RowCount - 1)
                    {
                        this.sprMember_Sheet1.RowCount += 1;
                    }

                    this.sprMember_Sheet1.Cells[i, 0].Text = partnerDtl.PartnerOrMemberName;
                    // AddressDetailWithZipCode is dereferenced without a check, so every member
                    // entry must carry an address object.
                    this.sprMember_Sheet1.Cells[i, 1].Text = partnerDtl.AddressDetailWithZipCode.AddrDetail;
                    this.sprMember_Sheet1.Cells[i, 2].Text = partnerDtl.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    // The stored state code is passed through TPITRMod1.DecodeState before display
                    // rather than shown as it is.
                    this.sprMember_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(partnerDtl.AddressDetailWithZipCode.StateCode);
                    // Column 9 is written out of column order. It shows the
                    // TPITRMod1.GetCountryName result, a hyphen, then the trimmed country code.
                    // The PIN goes to column 4 and the zip code to column 10.
                    this.sprMember_Sheet1.Cells[i, 9].Text = TPITRMod1.GetCountryName(partnerDtl.AddressDetailWithZipCode.CountryCode) + "-" + Strings.Trim(partnerDtl.AddressDetailWithZipCode.CountryCode);
                    this.sprMember_Sheet1.Cells[i, 4].Text = Conversions.ToString(partnerDtl.AddressDetailWithZipCode.PinCode);
                    this.sprMember_Sheet1.Cells[i, 10].Text = partnerDtl.AddressDetailWithZipCode.ZipCode;
                    // SharePercentage and the PIN are turned into text with Conversions.ToString,
                    // while the other member columns copy strings directly.
                    this.sprMember_Sheet1.Cells[i, 5].Text = Conversions.ToString(partnerDtl.SharePercentage);
                    this.sprMember_Sheet1.Cells[i, 6].Text = partnerDtl.PAN;
                    this.sprMember_Sheet1.Cells[i, 7].Text = partnerDtl.AadhaarCardNo;
                    this.sprMember_Sheet1.Cells[i, 8].Text = partnerDtl.Status;
                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.AuthorFounderDtls5percent is object))
            {
                i = 0;
                foreach (var various6iii in ITR7.PartA_GEN2.AuthorFounderDtls5percent)
                {
                    if (i >= sprSchLAuthorName_Sheet1.RowCount - 1)
                    {
                        this.sprSchLAuthorName_Sheet1.RowCount += 1;
                    }

                    this.sprSchLAuthorName_Sheet1.Cells[i, 0].Text = various6iii.Name;
                    // Relation, ResidentOfIndia and UniqueIdentNumber go through Value, while
                    // name, ID code, address and e-mail go through Text. MobileNo is converted to
                    // a string first.
                    this.sprSchLAuthorName_Sheet1.Cells[i, 1].Value = various6iii.Relation;
                    this.sprSchLAuthorName_Sheet1.Cells[i, 2].Text = Conversions.ToString(various6iii.ShareHoldingPercentage);
                    this.sprSchLAuthorName_Sheet1.Cells[i, 3].Value = various6iii.ResidentOfIndia;
                    this.sprSchLAuthorName_Sheet1.Cells[i, 4].Value = various6iii.UniqueIdentNumber;
                    this.sprSchLAuthorName_Sheet1.Cells[i, 5].Text = various6iii.IDCode;
                    this.sprSchLAuthorName_Sheet1.Cells[i, 6].Text = various6iii.Address;
                    this.sprSchLAuthorName_Sheet1.Cells[i, 7].Text = Conversions.ToString(various6iii.MobileNo);
                    this.sprSchLAuthorName_Sheet1.Cells[i, 8].Text = various6iii.EmailAddress;
                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd is object))
            {
                i = 0;
                foreach (var vari12v in ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd)
                {
                    if (i >= sprSchLNamePY_Sheet1.RowCount - 1)
                    {
                        this.sprSchLNamePY_Sheet1.RowCount += 1;
                    }

                    this.sprSchLNamePY_Sheet1.Cells[i, 0].Text = vari12v.Name;
                    // The non-individual grid repeats the residency and identifier columns of the
                    // individual grid. It has no relation, mobile or e-mail columns, and its last
                    // column holds BeneficialPercentage converted to text.
                    this.sprSchLNamePY_Sheet1.Cells[i, 1].Value = vari12v.ResidentOfIndia;
                    this.sprSchLNamePY_Sheet1.Cells[i, 2].Value = vari12v.UniqueIdentNumber;
                    this.sprSchLNamePY_Sheet1.Cells[i, 3].Text = vari12v.IDCode;
                    this.sprSchLNamePY_Sheet1.Cells[i, 4].Text = vari12v.Address;
                    this.sprSchLNamePY_Sheet1.Cells[i, 5].Text = Conversions.ToString(vari12v.BeneficialPercentage);
                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.ContributionUs13_3bDtls is object))
            {
                i = 0;
                // Contributions under 13(3)(b) and HUF contributions fill two grids with the same
                // five-column layout: name, address, PAN, Aadhaar number and Aadhaar enrolment id.
                foreach (var cont13_3b in ITR7.PartA_GEN2.ContributionUs13_3bDtls)
                {
                    if (i >= sprSchLContribution_Sheet1.RowCount - 1)
                    {
                        this.sprSchLContribution_Sheet1.RowCount += 1;
                    }

                    this.sprSchLContribution_Sheet1.Cells[i, 0].Text = cont13_3b.Name;
                    this.sprSchLContribution_Sheet1.Cells[i, 1].Text = cont13_3b.Address;
                    this.sprSchLContribution_Sheet1.Cells[i, 2].Text = cont13_3b.PAN;
                    this.sprSchLContribution_Sheet1.Cells[i, 3].Text = cont13_3b.AadhaarCardNo;
                    this.sprSchLContribution_Sheet1.Cells[i, 4].Text = cont13_3b.AadhaarEnrolmentId;
                    i += 1;
                }
            }

            if ((ITR7.PartA_GEN2.ContributionHUFDtls is object))
            {
                i = 0;
                foreach (var cont161 in ITR7.PartA_GEN2.ContributionHUFDtls)
                {
                    // This loop grows the sheet the same index-based way, so the relatives grid
                    // also ends with one empty row after its last entry.
                    if (i >= sprSchLRelativesName_Sheet1.RowCount - 1)
                    {
                        this.sprSchLRelativesName_Sheet1.RowCount += 1;
                    }

                    this.sprSchLRelativesName_Sheet1.Cells[i, 0].Text = cont161.Name;
                    this.sprSchLRelativesName_Sheet1.Cells[i, 1].Text = cont161.Address;
                    this.sprSchLRelativesName_Sheet1.Cells[i, 2].Text = cont161.PAN;
                    this.sprSchLRelativesName_Sheet1.Cells[i, 3].Text = cont161.AadhaarCardNo;
                    this.sprSchLRelativesName_Sheet1.Cells[i, 4].Text = cont161.AadhaarEnrolmentId;
                    i += 1;
                }
            }
        }
    }
}
