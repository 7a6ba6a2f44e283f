/*
 * Copies the schedule sections of PartA_GEN2 from a parsed ITR7 object into this form's combo
 * boxes, text boxes, masked date boxes and grid sheets. ImportSchedulePartA_Gen2 walks the object
 * one section at a time. A section runs only when its node is not null, so a missing node leaves
 * its controls as they were. Y/N flags become "Yes"/"No" text, dates are rewritten as dd/MM/yyyy,
 * and each repeated list is written row by row into a sheet that grows as needed. The row counter
 * i is a member of the form, not a local, and each list loop sets it back to 0 before use.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// The ITR7 object is passed by ref but only read here, never reassigned. Each section
        /// checks for null on its own, so one absent section does not stop the ones after it. Grid
        /// cells are only overwritten, never cleared, so rows past the imported count keep whatever
        /// they held before this call.
        /// </summary>
        private void ImportSchedulePartA_Gen2(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // ---- new partA_Gen2 Schedule tags -------------------------------------------------------------------------------------------
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7))
            {
                // The 2(15) block needs its own null check because OtherDetailsFor7 can exist
                // without it; the flags after this block are still imported when it is absent.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15))
                {
                    // Unlike the other flags, this one maps three ways: "Y" gives Yes, "N" gives
                    // No, and anything else, including null, blanks the combo. CompareString with
                    // false is a case-sensitive binary compare, so "y" falls to the blank branch.
                    if (Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "Y", false) == 0)
                        cboPublicUtility.Text = "Yes";
                    else if (Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "N", false) == 0)
                        cboPublicUtility.Text = "No";
                    else
                        cboPublicUtility.Text = "";
                    // Here and in the IIf lines below, any value other than exactly "Y" gives
                    // "No", so a lowercase "y", an empty string or a null all show as No. IIf
                    // evaluates both of its branches, but they are plain literals, so nothing else
                    // runs.
                    cboCommercial.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15, "Y", false) == 0, "Yes", "No"));
                    // This percentage is not null-checked, unlike PercntAnyTrade just below, which
                    // only overwrites its text box when a value is present.
                    txtPercntNatOfTrade.Text = (Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade));
                    cboAnnualReceipt.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15, "Y", false) == 0, "Yes", "No"));
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade))
                        txtPercntAnyTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade);
                    // The list of institutions and their receipts is copied into two columns of
                    // sprOtherDetailB1_Sheet1: name as text and amount as a raw cell value.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst))
                    {
                        i = 0;
                        foreach (var otherDetailsus215 in ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst)
                        {
                            // Growth here depends on the list's Count, not on i. With Count 3 and
                            // RowCount 2, the test 3 >= 1 holds on every pass, so a row is added
                            // each time and RowCount ends at 5. With Count 3 and RowCount 10, the
                            // test 3 >= 9 never holds and no row is added.
                            if ((ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Count >= (sprOtherDetailB1_Sheet1.RowCount - 1)))
                                sprOtherDetailB1_Sheet1.RowCount = sprOtherDetailB1_Sheet1.RowCount + 1;
                            sprOtherDetailB1_Sheet1.Cells[i, 0].Text = otherDetailsus215.NameOfTheInstitution;
                            sprOtherDetailB1_Sheet1.Cells[i, 1].Value = otherDetailsus215.AggregateAnnualReceipts;
                            // checked makes an overflow of the shared counter throw
                            // OverflowException instead of wrapping to a negative row index.
                            i = checked(i + 1);
                        }
                    }
                }

                // A null ChangeInActivitiesDuringYr leaves the combo untouched, while a non-null
                // value other than "Y" sets it to No.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr))
                    cboChangeInActivitiesDuringYr.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr, "Y", false) == 0, "Yes", "No"));

                // ---- new partA GEN2 Part B3 tags ---------------------------------------------------------------------------------------

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag))
                    cboPartB3Ia.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag, "Y", false) == 0, "Yes", "No"));
                // The Part B3 flags each fill one combo; each is written only when present, so an
                // absent flag keeps the combo's earlier text.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag))
                    cboPartB3Ib.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag))
                    cboPartB3Ic.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag))
                    cboPartB3Id.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                // Only null is checked before Conversions.ToDate. A non-empty string that is not a
                // valid date throws InvalidCastException and stops the rest of the import.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange))
                    mskDateOfChange.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange), "dd/MM/yyyy");
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A))
                    cboFreshRegSec12A.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A, "Y", false) == 0, "Yes", "No"));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA))
                    cboFreshRegGrantedUs12AA.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA, "Y", false) == 0, "Yes", "No"));
                // Same date handling as DateOfChange: the value goes through ToDate and is
                // reformatted to dd/MM/yyyy, so "2024-04-01" would show as 01/04/2024.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg))
                    mskDateOfFreshReg.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg), "dd/MM/yyyy");
                // These last two flags have no null check; a null goes through CompareString as an
                // empty string and shows as No.
                cboFirstReturnFlag.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag, "Y", false) == 0, "Yes", "No"));
                cbo22provisionFlag.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl, "Y", false) == 0, "Yes", "No"));
            }

            // ---- new partA_Gen2 Audit Details ------------------------------------------------------------------------------------------------

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.AuditDetails))
            {
                // LiableSec44ABflg sits on PartA_GEN2 itself but is read only inside this block,
                // so it is imported only when the AuditDetails list is not null.
                cboAuditYesNo.Text = Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0, "Yes", "No"));
                i = 0;
                foreach (var auditDetails in ITR7.PartA_GEN2.AuditDetails)
                {
                    // Growth uses the same Count-based test as the institutions list, so either
                    // every pass adds a row or none does.
                    if ((ITR7.PartA_GEN2.AuditDetails.Count >= (sprAuditDetails_Sheet1.RowCount - 1)))
                        sprAuditDetails_Sheet1.RowCount = sprAuditDetails_Sheet1.RowCount + 1;
                    sprAuditDetails_Sheet1.Cells[i, 0].Text = auditDetails.AuditedSection;
                    // AuditFlag goes in through Value rather than Text, so the cell gets the raw
                    // object as it is.
                    sprAuditDetails_Sheet1.Cells[i, 1].Value = (auditDetails.AuditFlag);
                    // IsDate guards the conversion here, so an unparsable audit date leaves the
                    // cell as it was instead of throwing.
                    if (Information.IsDate(auditDetails.DateOfAudit))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(auditDetails.DateOfAudit), "dd/MM/yyyy");
                    }

                    sprAuditDetails_Sheet1.Cells[i, 3].Text = auditDetails.AuditorName;
                    sprAuditDetails_Sheet1.Cells[i, 4].Text = auditDetails.AuditorMemNo;
                    // Optional fields are written only when present, so a null keeps any text
                    // already in that cell.
                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.AudFrmName))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 5].Text = auditDetails.AudFrmName;
                    }

                    sprAuditDetails_Sheet1.Cells[i, 6].Text = auditDetails.AudFrmPAN;
                    if (Information.IsDate(auditDetails.AuditDate))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(auditDetails.AuditDate), "dd/MM/yyyy");
                    }

                    // Both checks are needed: a null skips the cell, and a non-null string that is
                    // not a date also skips it without throwing.
                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.AuditReportFurnishDate))
                    {
                        if (Information.IsDate(auditDetails.AuditReportFurnishDate))
                            sprAuditDetails_Sheet1.Cells[i, 8].Text = Strings.Format(Conversions.ToDate(auditDetails.AuditReportFurnishDate), "dd/MM/yyyy");
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.OtherSectionDesc))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 9].Text = auditDetails.OtherSectionDesc;
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.AudFrmAadhaar))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 10].Text = auditDetails.AudFrmAadhaar;
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.AckNumAudtRpt))
                    {
                        // The acknowledgement number is converted to string for the Text property;
                        // a null is filtered out just above.
                        sprAuditDetails_Sheet1.Cells[i, 11].Text = (Conversions.ToString(auditDetails.AckNumAudtRpt));
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(auditDetails.UDIN))
                    {
                        sprAuditDetails_Sheet1.Cells[i, 12].Text = auditDetails.UDIN;
                    }

                    i = checked(i + 1);
                }
            }

            // ---- new partA_Gen2 Other Audit Under Income-tax ACT Details ------------------------------------------------------------------------------------------------            

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails))
            {
                // From here on, each list grows its sheet based on i, not on Count. A row is added
                // whenever i reaches the last row, so one blank row is always left at the end.
                i = 0;
                foreach (var otherAudit in ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails)
                {
                    // Example: with RowCount 2, i=0 gives 0 >= 1 false and writes row 0. Then i=1
                    // gives 1 >= 1 true, so RowCount becomes 3 before row 1 is written, and row 2
                    // stays blank.
                    if (i >= (sprOtherAudit_Sheet1.RowCount - 1))
                        sprOtherAudit_Sheet1.RowCount = sprOtherAudit_Sheet1.RowCount + 1;
                    // The act and the other-act text go in through Value, so the cell receives the
                    // raw object, not a converted string.
                    sprOtherAudit_Sheet1.Cells[i, 0].Value = otherAudit.AuditedAct;
                    sprOtherAudit_Sheet1.Cells[i, 1].Value = otherAudit.AuditedActOther;
                    sprOtherAudit_Sheet1.Cells[i, 2].Text = otherAudit.AuditedSection;
                    // As in the audit list, an invalid or missing date leaves the cell alone
                    // instead of throwing.
                    if (Information.IsDate(otherAudit.DateOfAudit))
                    {
                        sprOtherAudit_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(otherAudit.DateOfAudit), "dd/MM/yyyy");
                    }

                    i = checked(i + 1);
                }
            }

            // ---- new partA_Gen2 information regarding any member of an  association of persons or body of individuals assessable as an AOP or BOI ------------------------------------------------------------------------------------------------            

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.PartnerOrMemberInfo))
            {
                i = 0;
                foreach (var member in ITR7.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (i >= sprMember_Sheet1.RowCount - 1)
                        sprMember_Sheet1.RowCount = sprMember_Sheet1.RowCount + 1;
                    sprMember_Sheet1.Cells[i, 0].Text = member.PartnerOrMemberName;
                    // AddressDetailWithZipCode is used without a null check; a member with no
                    // address object throws NullReferenceException.
                    sprMember_Sheet1.Cells[i, 1].Text = member.AddressDetailWithZipCode.AddrDetail;
                    sprMember_Sheet1.Cells[i, 2].Text = member.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    // The state cell shows what TPITRMod1.DecodeState returns for the code, not
                    // the raw code itself.
                    sprMember_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(member.AddressDetailWithZipCode.StateCode);
                    // The country cell is built as the name from TPITRMod1.GetCountryName, then
                    // "-", then the trimmed code. Columns 9 and 10 sit after the PAN, Aadhaar and
                    // status columns even though they are filled here next to the address.
                    sprMember_Sheet1.Cells[i, 9].Text = TPITRMod1.GetCountryName(member.AddressDetailWithZipCode.CountryCode) + "-" + Strings.Trim(member.AddressDetailWithZipCode.CountryCode);
                    // The PIN is converted to text, while ZipCode in column 10 is assigned as it
                    // is.
                    sprMember_Sheet1.Cells[i, 4].Text = Conversions.ToString(member.AddressDetailWithZipCode.PinCode);
                    sprMember_Sheet1.Cells[i, 10].Text = (member.AddressDetailWithZipCode.ZipCode);
                    sprMember_Sheet1.Cells[i, 5].Text = Conversions.ToString(member.SharePercentage);
                    sprMember_Sheet1.Cells[i, 6].Text = member.PAN;
                    sprMember_Sheet1.Cells[i, 7].Text = member.AadhaarCardNo;
                    sprMember_Sheet1.Cells[i, 8].Text = member.Status;
                    i = checked(i + 1);
                }
            }

            // ---- new partA_Gen2 Author and Founder Details (panel 1 Schedule) ------------------------------------------------------------------------------------------------            

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.AuthorFounderDtls5percent))
            {
                i = 0;
                // Each entry fills one row of nine columns in sprSchLAuthorName_Sheet1. Relation,
                // residency and ID number go in as raw values; the rest go in as text.
                foreach (var individual in ITR7.PartA_GEN2.AuthorFounderDtls5percent)
                {
                    if (i >= (sprSchLAuthorName_Sheet1.RowCount - 1))
                        sprSchLAuthorName_Sheet1.RowCount = sprSchLAuthorName_Sheet1.RowCount + 1;
                    sprSchLAuthorName_Sheet1.Cells[i, 0].Text = individual.Name;
                    sprSchLAuthorName_Sheet1.Cells[i, 1].Value = individual.Relation;
                    // Share percentage and mobile number are converted to string, so the cells
                    // show them as text, not as numbers.
                    sprSchLAuthorName_Sheet1.Cells[i, 2].Text = (Conversions.ToString(individual.ShareHoldingPercentage));
                    sprSchLAuthorName_Sheet1.Cells[i, 3].Value = individual.ResidentOfIndia;
                    sprSchLAuthorName_Sheet1.Cells[i, 4].Value = (individual.UniqueIdentNumber);
                    sprSchLAuthorName_Sheet1.Cells[i, 5].Text = individual.IDCode;
                    sprSchLAuthorName_Sheet1.Cells[i, 6].Text = individual.Address;
                    sprSchLAuthorName_Sheet1.Cells[i, 7].Text = (Conversions.ToString(individual.MobileNo));
                    sprSchLAuthorName_Sheet1.Cells[i, 8].Text = individual.EmailAddress;
                    i = checked(i + 1);
                }
            }

            // ---- new partA_GEN2 Trustees Director and Encumbated persons Details (panel 2 screen) ------------------------------------

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd))
            {
                i = 0;
                // The non-individual list fills six columns. It has no Relation column and uses
                // BeneficialPercentage instead of ShareHoldingPercentage.
                foreach (var individualNonInd in ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd)
                {
                    if (i >= (sprSchLNamePY_Sheet1.RowCount - 1))
                        sprSchLNamePY_Sheet1.RowCount = sprSchLNamePY_Sheet1.RowCount + 1;
                    sprSchLNamePY_Sheet1.Cells[i, 0].Text = individualNonInd.Name;
                    sprSchLNamePY_Sheet1.Cells[i, 1].Value = individualNonInd.ResidentOfIndia;
                    sprSchLNamePY_Sheet1.Cells[i, 2].Value = (individualNonInd.UniqueIdentNumber);
                    sprSchLNamePY_Sheet1.Cells[i, 3].Text = individualNonInd.IDCode;
                    sprSchLNamePY_Sheet1.Cells[i, 4].Text = individualNonInd.Address;
                    sprSchLNamePY_Sheet1.Cells[i, 5].Text = (Conversions.ToString(individualNonInd.BeneficialPercentage));
                    i = checked(i + 1);
                }
            }

            // ---- new partA_GEN2 Details of 13(3)(b)  (panel 3 screen) ------------------------------------
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.ContributionUs13_3bDtls))
            {
                // Contributor rows get name, address, PAN, Aadhaar number and Aadhaar enrolment
                // id, all as text.
                i = 0;
                foreach (var beneficiary in ITR7.PartA_GEN2.ContributionUs13_3bDtls)
                {
                    if (i >= (sprSchLContribution_Sheet1.RowCount - 1))
                        sprSchLContribution_Sheet1.RowCount = sprSchLContribution_Sheet1.RowCount + 1;
                    sprSchLContribution_Sheet1.Cells[i, 0].Text = beneficiary.Name;
                    sprSchLContribution_Sheet1.Cells[i, 1].Text = beneficiary.Address;
                    sprSchLContribution_Sheet1.Cells[i, 2].Text = beneficiary.PAN;
                    sprSchLContribution_Sheet1.Cells[i, 3].Text = beneficiary.AadhaarCardNo;
                    sprSchLContribution_Sheet1.Cells[i, 4].Text = beneficiary.AadhaarEnrolmentId;
                    i = checked(i + 1);
                }
            }

            // ---- new partA_GEN2 Details of 13(3)(b) (specific HUFs) (panel 4 screen) ------------------------------------

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.PartA_GEN2.ContributionHUFDtls))
            {
                i = 0;
                // The HUF list fills its sheet in the same five-column layout as the contribution
                // list above, with the same i-based growth that keeps one blank row at the end.
                foreach (var hUF in ITR7.PartA_GEN2.ContributionHUFDtls)
                {
                    if (i >= (sprSchLRelativesName_Sheet1.RowCount - 1))
                        sprSchLRelativesName_Sheet1.RowCount = sprSchLRelativesName_Sheet1.RowCount + 1;
                    sprSchLRelativesName_Sheet1.Cells[i, 0].Text = hUF.Name;
                    sprSchLRelativesName_Sheet1.Cells[i, 1].Text = hUF.Address;
                    sprSchLRelativesName_Sheet1.Cells[i, 2].Text = hUF.PAN;
                    sprSchLRelativesName_Sheet1.Cells[i, 3].Text = hUF.AadhaarCardNo;
                    sprSchLRelativesName_Sheet1.Cells[i, 4].Text = hUF.AadhaarEnrolmentId;
                    i = checked(i + 1);
                }
            }
        }
    }
}
