/*
 * Copies one deserialized return object into the controls of this partial form, filling the
 * general-information part: assessee and address fields, status codes, three registration grids,
 * filing status, representative, partner firms, unlisted shareholdings and LEI details. Coded JSON
 * values become display text in one of three ways: helper lookups, fixed switch tables, or
 * matching against items already loaded in the combo boxes. Those combos must therefore be
 * populated before the import runs. Grid rows are written from index 0 using the form-level
 * counter i, which each grid section resets, and the grids grow as rows are filled. Controls whose
 * source value is null or invalid are mostly left holding what they had before.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using Newtonsoft.Json;
using BriteRex.API21;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR7U_25
    {

#region Import From JSON


        /// <summary>
        /// Expects PartA_GEN1, OrgFirmInfo, its Address, FilingStatus and
        /// FilingStatus.ReturnFileSec to be non-null, because they are dereferenced without checks.
        /// The other nested parts are tested before use.
        /// </summary>
        private void ImportSchedulePartA_GEN1(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Assesse Details
            txtAssesseeName.Text = ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR7.PartA_GEN1.OrgFirmInfo.PAN;
            txtAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // State and country codes go through the TPITRMod1 lookups, so what these combos show
            // depends on the text those helpers return.
            cboState.Text = TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            // Conversions.ToString renders the numeric pin code as text. The same call formats the
            // phone, fax and mobile values below.
            txtPIN.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // When the JSON omits phone, fax, mobile country codes or the secondary email, the
            // matching controls keep whatever they held before the import rather than being
            // cleared.
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone, null))
            {
                txtSTDCode.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax, null))
            {
                txtFax.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax);
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile, null))
            {
                txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile);
            }
            // Mobile numbers are written unconditionally, unlike their country codes.
            txtMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec, null))
            {
                txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            }
            txtMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary, null))
            {
                txtEmail2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp, null))
            {
                // IsDate guards the conversion, so a present but unparseable incorporation date
                // leaves mskDOB unchanged instead of throwing. Dates are shown as day/month/year,
                // e.g. 2019-04-01 becomes 01/04/2019.
                if (Information.IsDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
                {
                    mskDOB.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
                }
            }
            // Status codes 4 to 7 map to fixed labels. A null code becomes "" through ?? and, like
            // any other unlisted code, falls to default and blanks the combo.
            switch (ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType ?? "")
            {
                case "4":
                    {
                        cboStatus.Text = "Local Authority";
                        break;
                    }
                case "5":
                    {
                        cboStatus.Text = "AOP/BOI";
                        break;
                    }
                case "6":
                    {
                        cboStatus.Text = "Artificial Juridical Person";
                        break;
                    }
                case "7":
                    {
                        cboStatus.Text = "Domestic Company";
                        break;
                    }
                default:
                    {
                        cboStatus.Text = "";
                        break;
                    }
            }

            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.SubStatus, null))
            {
                // Sub-status codes select by position, so the items of cboSubStatus must be in the
                // order 5i, 5v, 5vii. An unknown code matches no case and leaves the selection
                // untouched.
                switch (ITR7.PartA_GEN1.OrgFirmInfo.SubStatus ?? "")
                {
                    case "5i":
                        {
                            cboSubStatus.SelectedIndex = 0;
                            break;
                        }
                    case "5v":
                        {
                            cboSubStatus.SelectedIndex = 1;
                            break;
                        }
                    case "5vii":
                        {
                            cboSubStatus.SelectedIndex = 2;
                            break;
                        }
                }
            }
            // Project/ Institution Details
            i = 0;
            // The Yes/No flag is set only when the details list exists. CompareString with false
            // is a case-sensitive binary compare and treats null as empty, so any value other than
            // exactly "Y" gives "No".
            if (!ReferenceEquals(ITR7.PartA_GEN1.ProjectOrInstDtls, null))
            {
                cboProjectOrInstDtlsFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.ProjectOrInstDtlsFlg, "Y", false) == 0, "Yes", "No"));
                foreach (var ProjectOrInstDtls in ITR7.PartA_GEN1.ProjectOrInstDtls)
                {
                    // This growth test compares the list's entry count, not the current row, with
                    // RowCount - 1. Each pass therefore adds a row while the count stays at least
                    // that high: for 3 entries and RowCount 2, the passes raise RowCount to 3, 4
                    // and 5.
                    if (ITR7.PartA_GEN1.ProjectOrInstDtls.Count >= checked(sprProjectOrInstDtls_Sheet1.RowCount - 1))
                        sprProjectOrInstDtls_Sheet1.RowCount = checked(sprProjectOrInstDtls_Sheet1.RowCount + 1);
                    sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text = Conversions.ToString(ProjectOrInstDtls.NameOfProjectOrInst);
                    sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text = Conversions.ToString(ProjectOrInstDtls.ActivityNature);
                    // GetProjectCode turns the classification code into the grid's display text.
                    sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text = Conversions.ToString(GetProjectCode(ProjectOrInstDtls.ClassificationCode));
                    i = checked(i + 1);
                }
            }
            // Registration Under Income Tax Act Details
            i = 0;
            if (!ReferenceEquals(ITR7.PartA_GEN1.RegApprUnderITADtls, null))
            {
                foreach (var RegApprUnderITADtls in ITR7.PartA_GEN1.RegApprUnderITADtls)
                {
                    // Keeps one spare row below the last filled one. With RowCount 3 and i = 2,
                    // the test 2 >= 2 adds a row, giving 4, so row 2 is filled and row 3 stays
                    // free for entry.
                    if (i >= checked(sprRegApprUnderITADtls_Sheet1.RowCount - 1))
                        sprRegApprUnderITADtls_Sheet1.RowCount = checked(sprRegApprUnderITADtls_Sheet1.RowCount + 1);
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value = RegApprUnderITADtls.SectionRegistered;
                    // Only the exact lowercase string "true" shows Yes; "True", null or anything
                    // else shows No.
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Value = Interaction.IIf(Operators.CompareString(RegApprUnderITADtls.RegSecExmpClaimed, "true", false) == 0, "Yes", "No");
                    // These dates are only null-checked, so a non-date string makes
                    // Conversions.ToDate throw an InvalidCastException, which stops the import at
                    // this row.
                    if (!ReferenceEquals(RegApprUnderITADtls.RegApprovalDate, null))
                    {
                        sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(RegApprUnderITADtls.RegApprovalDate), "dd/MM/yyyy");
                    }
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text = RegApprUnderITADtls.ApprovalRegistrationNo;
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text = RegApprUnderITADtls.ApprovingAuthority;
                    if (!ReferenceEquals(RegApprUnderITADtls.EffectiveDate, null))
                    {
                        sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(RegApprUnderITADtls.EffectiveDate), "dd/MM/yyyy");
                    }
                    i = checked(i + 1);
                }
            }
            // Registration Under Other Act Details
            i = 0;
            if (!ReferenceEquals(ITR7.PartA_GEN1.RegApprUnderOthITADtls, null))
            {
                foreach (var RegApprUnderOthITADtls in ITR7.PartA_GEN1.RegApprUnderOthITADtls)
                {
                    if (i >= checked(sprRegApprUnderOthITADtls_Sheet1.RowCount - 1))
                        sprRegApprUnderOthITADtls_Sheet1.RowCount = checked(sprRegApprUnderOthITADtls_Sheet1.RowCount + 1);
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value = RegApprUnderOthITADtls.LawRegistered;
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text = RegApprUnderOthITADtls.OtherLawDesc;
                    // In this grid the dates are tested with IsDate, so bad values leave the cells
                    // empty instead of throwing.
                    if (Information.IsDate(RegApprUnderOthITADtls.RegApprDate))
                    {
                        sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text = Conversions.ToDate(RegApprUnderOthITADtls.RegApprDate).ToString("dd/MM/yyyy");
                    }
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text = RegApprUnderOthITADtls.ApprovalRegistrationNo;
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text = RegApprUnderOthITADtls.ApprovingAuthority;
                    if (Information.IsDate(RegApprUnderOthITADtls.EffectiveDate))
                    {
                        sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text = Conversions.ToDate(RegApprUnderOthITADtls.EffectiveDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        // A non-date effective date is blanked on the imported entry itself, so
                        // later reads of this object see "" rather than the original text.
                        RegApprUnderOthITADtls.EffectiveDate = "";
                    }
                    i = checked(i + 1);
                }
            }


            // Filing Status
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec, null))
            {
                // Picks the return-section item whose first two characters parse by Val to the
                // JSON section number, e.g. an item beginning "11" matches 11. Each item must be
                // at least two characters long or Substring throws, and because there is no break,
                // the last match wins.
                var loopTo = checked(cboReturnCode.Items.Count - 1);
                for (int i = 0; i <= loopTo; i++)
                {
                    if (Conversion.Val(cboReturnCode.Items[i].ToString().Substring(0, 2)) == ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec)
                        cboReturnCode.Text = cboReturnCode.Items[i].ToString();
                }
            }
            // Assigned directly, so the combo shows the raw JSON value.
            cboReturnFurnished.Text = ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec;
            if (!ReferenceEquals(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed, null))
            {
                var loopTo1 = checked(cboSecExemptionClaimed.Items.Count - 1);
                for (int i = 0; i <= loopTo1; i++)
                {
                    // Matching on the code plus ":" stops a shorter code hitting a longer one:
                    // code 1 matches "1: ..." but not "10: ...". If nothing matches, the combo
                    // keeps its previous text.
                    if (cboSecExemptionClaimed.Items[i].ToString().StartsWith(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed + ":"))
                        cboSecExemptionClaimed.Text = cboSecExemptionClaimed.Items[i].ToString();
                }
            }
            // Receipt number, original filing date, notice number and notice date are filled only
            // when present. Both dates are null-checked but not IsDate-checked, so a malformed
            // date throws here.
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.ReceiptNo, null))
            {
                txtOrgAckNo.Text = Conversions.ToString(ITR7.PartA_GEN1.FilingStatus.ReceiptNo);
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate, null))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs, null))
            {
                txtUniqueNumNoticeUs.Text = ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec, null))
            {
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
            }

            // Anything other than NRI or NOR, including a missing value, is shown as Resident.
            switch (ITR7.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
            {
                case "NRI":
                    {
                        cboResStatus.Text = "Non-Resident";
                        break;
                    }
                case "NOR":
                    {
                        cboResStatus.Text = "R-NOR";
                        break;
                    }
                default:
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
            }

            // Only an exact uppercase YES or NO changes cboFSI; any other value, null included,
            // leaves it as it was.
            if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "YES", false) == 0)
            {
                cboFSI.Text = "Yes";
            }
            else if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "NO", false) == 0)
            {
                cboFSI.Text = "No";
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg, null))
            {
                // Same rule as the other flags: only an exact "Y" shows Yes, but here a null flag
                // skips the assignment entirely.
                cboCapacityReprYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0, "Yes", "No"));
            }
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.AssesseeRep, null))
            {
                txtReprName.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, null))
                {
                    // Capacity codes select by index 0 to 6, so cboRepCapacity's items must follow
                    // the order ANR, CW, ADM, OT, MNG, RCV, O. Other codes change nothing, while
                    // name, address and PAN are still copied.
                    switch (ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "")
                    {
                        case "ANR":
                            {
                                cboRepCapacity.SelectedIndex = 0;
                                break;
                            }
                        case "CW":
                            {
                                cboRepCapacity.SelectedIndex = 1;
                                break;
                            }
                        case "ADM":
                            {
                                cboRepCapacity.SelectedIndex = 2;
                                break;
                            }
                        case "OT":
                            {
                                cboRepCapacity.SelectedIndex = 3;
                                break;
                            }
                        case "MNG":
                            {
                                cboRepCapacity.SelectedIndex = 4;
                                break;
                            }
                        case "RCV":
                            {
                                cboRepCapacity.SelectedIndex = 5;
                                break;
                            }
                        case "O":
                            {
                                cboRepCapacity.SelectedIndex = 6;
                                break;
                            }
                    }
                }
                txtReprAddress.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
            }
            // Partner in a firm
            cboPartnerInFirmFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg, "Y", false) == 0, "Yes", "No"));
            // Both the container and its list must be present. If either is missing the grid is
            // skipped, but the Yes/No flag above is still set from PartnerInFirmFlg.
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm, null) && !ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls, null))
            {
                // Each grid section restarts the shared counter at 0 so rows are written from the
                // top.
                i = 0;
                foreach (var PartnerInFirmDtls in ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls)
                {
                    if (i >= checked(sprFirm_Sheet1.RowCount - 1))
                        sprFirm_Sheet1.RowCount = checked(sprFirm_Sheet1.RowCount + 1);
                    sprFirm_Sheet1.Cells[i, 0].Value = PartnerInFirmDtls.NameOfFirm;
                    sprFirm_Sheet1.Cells[i, 1].Text = PartnerInFirmDtls.PAN;
                    i = checked(i + 1);
                }
            }
            // Held Unlisted Shares
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr, null) && !ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls, null))
            {
                // Each holding fills one row: company name, type and PAN first, then share counts
                // and amounts in columns 3 to 13.
                i = 0;
                foreach (var item in ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
                        sprUnlisted_Sheet1.RowCount = checked(sprUnlisted_Sheet1.RowCount + 1);
                    sprUnlisted_Sheet1.Cells[i, 0].Text = item.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = item.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = item.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = item.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Value = item.OpngBalCostOfAcquisition;
                    // Nullable acquisition, price and transfer figures are written only when
                    // present; otherwise any existing cell value is kept. Column 6 is not written
                    // by this import.
                    if (!ReferenceEquals(item.ShrAcqDurYrNumberOfShares, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 5].Value = item.ShrAcqDurYrNumberOfShares;
                    }
                    if (!ReferenceEquals(item.FaceValuePerShare, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 7].Value = item.FaceValuePerShare;
                    }
                    if (!ReferenceEquals(item.IssuePricePerShare, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 8].Value = item.IssuePricePerShare;
                    }
                    if (!ReferenceEquals(item.PurchasePricePerShare, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 9].Value = item.PurchasePricePerShare;
                    }
                    if (!ReferenceEquals(item.ShrTrnfNumberOfShares, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 10].Value = item.ShrTrnfNumberOfShares;
                    }
                    if (!ReferenceEquals(item.ShrTrnfSaleConsideration, null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 11].Value = item.ShrTrnfSaleConsideration;
                    }
                    // Opening and closing balances are written on every row whether or not the
                    // JSON supplies them.
                    sprUnlisted_Sheet1.Cells[i, 12].Value = item.ClsngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 13].Value = item.ClsngBalCostOfAcquisition;

                    i = checked(i + 1);
                }
            }
            // Validity for LEI
            if (!ReferenceEquals(ITR7.PartA_GEN1.FilingStatus.LEIDtls, null))
            {
                // The LEI validity date is guarded by IsDate, so an invalid or missing date leaves
                // mskLEIDate unchanged.
                if (Information.IsDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
                // IsNullOrEmpty keeps an existing LEI number in the box when the JSON carries a
                // blank one.
                if (!string.IsNullOrEmpty(ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber))
                {
                    txtLEIno.Text = ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }
        }

        #endregion
    }
}
