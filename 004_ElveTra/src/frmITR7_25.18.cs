/*
 * Fills the General Part A controls of the ITR-7 form from an imported return object.
 * ImportSchedulePartA_GEN1 reads the assessee's organisation details, contact data, status codes,
 * registrations, filing status, representative, partnerships, unlisted shares and LEI details. It
 * writes them into text boxes, masked date boxes, combo boxes and FarPoint Spread sheets. Coded
 * values are turned into the display text or list index each control expects. Repeating sections
 * grow their sheets one row at a time, and the form-level counter i is reset before each sheet is
 * filled.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// Fields that are null are mostly skipped, so those controls keep whatever they already
        /// held; the combos that always get a value are the exceptions. Combo lookups depend on the
        /// order and text of items already loaded into those combos.
        /// </summary>
        private void ImportSchedulePartA_GEN1(ref ITR7_25MainJson.ITR7Json ITR7)
        {
            // Holds the display text for residential status chosen by the switch further down.
            string str;

            // ------------------------ Assessee Information ------------------------
            txtAssesseeName.Text = ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR7.PartA_GEN1.OrgFirmInfo.PAN;
            txtAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // State and country arrive as codes and go through TPITRMod1 helpers, so the combos
            // get display text instead of the raw code.
            cboState.Text = TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            txtPIN.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // Phone is a nested object; without this guard, reading STDcode from a missing phone
            // would throw a NullReferenceException.
            if ((ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone != null))
            {
                txtSTDCode.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }
            if ((ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax != null))
            {
                txtFax.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax);
            }
            if ((ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile != null))
            {
                txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile);
            }
            txtMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            // The secondary mobile number is written only in the else branch, so it is set only
            // when the secondary country code is null.
            if ((ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec != null))
            {
                txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            }
            else
            {
                txtMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            }
            txtEmail1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            if ((ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary != null))
            {
                txtEmail2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            }
            if ((ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp != null))
            {
                // The null check above already applies, so the ?? "" only serves the empty-string
                // test. IsDate then makes sure ToDate gets parseable text; text that is not a date
                // leaves mskDOB unchanged.
                if ((ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp ?? "") != "")
                {
                    if (Information.IsDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
                    {
                        mskDOB.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
                    }
                }
            }

            // A null status becomes "" and falls to the default, so any code other than 4 to 7
            // clears the status combo instead of leaving old text.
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

            if ((ITR7.PartA_GEN1.OrgFirmInfo.SubStatus != null))
            {
                // There is no default case, so any sub-status other than the three listed leaves
                // the current selection unchanged. The indexes 0 to 2 must match the order of
                // items loaded into cboSubStatus.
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
            // ------------------------ Project Company ------------------------
            i = 0;
            if ((ITR7.PartA_GEN1.ProjectOrInstDtls != null))
            {
                // CompareString with false is a case-sensitive binary comparison and treats null
                // as "", so only an exact "Y" shows "Yes"; null, "y" or anything else shows "No".
                cboProjectOrInstDtlsFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.ProjectOrInstDtlsFlg, "Y", false) == 0, "Yes", "No"));

                foreach (ITR7_25MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson projectOrInstDtl in ITR7.PartA_GEN1.ProjectOrInstDtls)
                {
                    // Add row
                    if (ITR7.PartA_GEN1.ProjectOrInstDtls.Count >= sprProjectOrInstDtls_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView argsheet = sprProjectOrInstDtls_Sheet1;
                        argsheet.RowCount = checked(sprProjectOrInstDtls_Sheet1.RowCount + 1);
                    }
                    // Column 2 holds the text GetProjectCode returns for the classification code,
                    // not the raw code.
                    sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text = projectOrInstDtl.NameOfProjectOrInst;
                    sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text = projectOrInstDtl.ActivityNature;
                    sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text = GetProjectCode(projectOrInstDtl.ClassificationCode);
                    // Rounding i + 1d back to int is a plain increment, going through double as
                    // the VB conversion does.
                    i = (int)Math.Round(i + 1d);
                }
            }

            // ------------------------ MainSec/80G ------------------------
            i = 0;
            if ((ITR7.PartA_GEN1.RegApprUnderITADtls != null))
            {
                foreach (ITR7_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson registration in ITR7.PartA_GEN1.RegApprUnderITADtls)
                {
                    // Keeps one blank row below the data. For example, with RowCount 3, at i = 2
                    // the test 2 >= 2 grows the sheet to 4 rows, so row 2 is filled and row 3
                    // stays empty. checked turns an int overflow into an OverflowException.
                    if (i >= checked(sprRegApprUnderITADtls_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argsheet1 = sprRegApprUnderITADtls_Sheet1;
                        argsheet1.RowCount = checked(sprRegApprUnderITADtls_Sheet1.RowCount + 1);
                    }
                    // Value stores the raw object, while Text stores the displayed string; the
                    // exemption flag below must be exactly "true" to show "Yes".
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value = registration.SectionRegistered;
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Value = Interaction.IIf(Operators.CompareString(registration.RegSecExmpClaimed, "true", false) == 0, "Yes", "No");
                    // Only null is screened here, so a non-null date string goes straight to
                    // ToDate. A missing date leaves the cell as it was.
                    if ((registration.RegApprovalDate != null))
                    {
                        sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(registration.RegApprovalDate), "dd/MM/yyyy");
                    }
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text = registration.ApprovalRegistrationNo;
                    sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text = registration.ApprovingAuthority;
                    if ((registration.EffectiveDate != null))
                    {
                        sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(registration.EffectiveDate), "dd/MM/yyyy");
                    }
                    i = (int)Math.Round(i + 1d);
                }
            }

            // ------------------------ OthSec ------------------------
            i = 0;
            if ((ITR7.PartA_GEN1.RegApprUnderOthITADtls != null))
            {
                foreach (ITR7_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson othAct in ITR7.PartA_GEN1.RegApprUnderOthITADtls)
                {
                    if (i >= checked(sprRegApprUnderOthITADtls_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argsheet2 = sprRegApprUnderOthITADtls_Sheet1;
                        argsheet2.RowCount = checked(sprRegApprUnderOthITADtls_Sheet1.RowCount + 1);
                    }
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value = othAct.LawRegistered;
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text = othAct.OtherLawDesc;
                    // IsDate screens both null and unparseable text before ToDate, so bad dates
                    // simply leave column 2 empty.
                    if (Information.IsDate(othAct.RegApprDate))
                    {
                        sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text = Conversions.ToDate(othAct.RegApprDate).ToString("dd/MM/yyyy");
                    }

                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text = othAct.ApprovalRegistrationNo;
                    sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text = othAct.ApprovingAuthority;

                    if (Information.IsDate(othAct.EffectiveDate))
                    {
                        sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text = Conversions.ToDate(othAct.EffectiveDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        // A missing or unparseable effective date is replaced with an empty string
                        // on the imported entry itself, not only in the sheet.
                        othAct.EffectiveDate = "";
                    }

                    i = (int)Math.Round(i + 1d);
                }
            }

            // ------------------------ FilingStatus ------------------------
            if ((ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec != null))
            {
                // Each cboReturnCode item begins with a two-character section number. Val parses
                // its leading digits, so an item starting "11" gives 11, which is compared with
                // IncomeTaxSec. The loop does not stop at a match, so the last matching item wins.
                // Items shorter than two characters would make Substring throw.
                int loopTo = checked(cboReturnCode.Items.Count - 1);
                for (int ind = 0; ind <= loopTo; ind = (int)Math.Round(ind + 1d))
                {
                    if (Conversion.Val(cboReturnCode.Items[ind].ToString().Substring(0, 2)) == ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec)
                    {
                        cboReturnCode.Text = cboReturnCode.Items[ind].ToString();
                    }
                }
            }

            cboReturnFurnished.Text = ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec;
            if ((ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed != null))
            {
                int loopTo1 = checked(cboSecExemptionClaimed.Items.Count - 1);
                for (int ind = 0; ind <= loopTo1; ind = (int)Math.Round(ind + 1d))
                {
                    // Items have the form "code:text", so appending ":" stops code 1 from also
                    // matching items for codes 10 or 12. As above, the last matching item is the
                    // one kept.
                    if (cboSecExemptionClaimed.Items[ind].ToString().StartsWith(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed + ":"))
                    {
                        cboSecExemptionClaimed.Text = cboSecExemptionClaimed.Items[ind].ToString();
                    }
                }
            }

            // The receipt number and original filing date are written only when present. Without
            // them, the revised-return fields keep their current contents.
            if ((ITR7.PartA_GEN1.FilingStatus.ReceiptNo != null))
            {
                txtOrgAckNo.Text = Conversions.ToString(ITR7.PartA_GEN1.FilingStatus.ReceiptNo);
            }
            if ((ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate != null))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            if ((ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs != null))
            {
                txtUniqueNumNoticeUs.Text = ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
            }
            if ((ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec != null))
            {
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
            }
            // A null status becomes "" and falls to the default, so anything other than "NRI" or
            // "NOR" is shown as Resident.
            switch (ITR7.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
            {
                case "NRI":
                    {
                        str = "Non-Resident";
                        break;
                    }
                case "NOR":
                    {
                        str = "R-NOR";
                        break;
                    }

                default:
                    {
                        str = "Resident";
                        break;
                    }
            }
            cboResStatus.Text = str;
            // Only an exact upper-case "YES" or "NO" changes cboFSI. Any other value, including
            // null, leaves its current text.
            if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "YES", false) == 0)
            {
                cboFSI.Text = "Yes";
            }
            else if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "NO", false) == 0)
            {
                cboFSI.Text = "No";
            }
            // Unlike the partnership flag below, this combo is set only when the flag exists. A
            // non-null value other than "Y" shows "No".
            if ((ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg != null))
            {
                cboCapacityReprYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0, "Yes", "No"));
            }
            if ((ITR7.PartA_GEN1.FilingStatus.AssesseeRep != null))
            {
                txtReprName.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                if ((ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity != null))
                {
                    // The indexes 0 to 6 rely on the order of items loaded into cboRepCapacity. An
                    // unknown capacity code leaves the selection unchanged.
                    switch (ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity)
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
                // Address and PAN are copied whenever the representative object exists, even if
                // the capacity code was null.
                txtReprAddress.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
            }
            // This flag is not null-checked, so a missing partner flag still sets the combo to
            // "No".
            cboPartnerInFirmFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg, "Y", false) == 0, "Yes", "No"));
            if ((ITR7.PartA_GEN1.FilingStatus.PartnerInFirm != null))
            {
                if ((ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls != null))
                {
                    // -------------------- Partnership ----------------
                    i = 0;
                    // The partnership sheet uses the same spare-row growth as the other sheets,
                    // with i reset just above.
                    foreach (ITR7_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson firm in ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls)
                    {
                        // Add row
                        if (i >= checked(sprFirm_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheet3 = sprFirm_Sheet1;
                            argsheet3.RowCount = checked(sprFirm_Sheet1.RowCount + 1);
                        }
                        sprFirm_Sheet1.Cells[i, 0].Value = firm.NameOfFirm;
                        sprFirm_Sheet1.Cells[i, 1].Text = firm.PAN;
                        i = (int)Math.Round(i + 1d);
                    }
                }
            }
            if ((ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr != null))
            {
                if ((ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls != null))
                {
                    // -------------------- Unlisted EQ ----------------
                    i = 0;
                    foreach (ITR7_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson unlistedEq in ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                    {
                        // Add row
                        if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsheet4 = sprUnlisted_Sheet1;
                            argsheet4.RowCount = checked(sprUnlisted_Sheet1.RowCount + 1);
                        }
                        sprUnlisted_Sheet1.Cells[i, 0].Text = unlistedEq.NameOfCompany;
                        // Company type and the numeric share columns use Value, so numbers reach
                        // the cells as numbers rather than formatted text.
                        sprUnlisted_Sheet1.Cells[i, 1].Value = unlistedEq.CompanyType;
                        sprUnlisted_Sheet1.Cells[i, 2].Text = unlistedEq.PAN;
                        sprUnlisted_Sheet1.Cells[i, 3].Value = unlistedEq.OpngBalNumberOfShares;
                        sprUnlisted_Sheet1.Cells[i, 4].Value = unlistedEq.OpngBalCostOfAcquisition;
                        // Movement columns for acquisitions, face value, issue price, purchase
                        // price and transfers are written only when present, so a null leaves the
                        // cell as it was. Column 6 is not written here.
                        if ((unlistedEq.ShrAcqDurYrNumberOfShares != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 5].Value = unlistedEq.ShrAcqDurYrNumberOfShares;
                        }
                        if ((unlistedEq.FaceValuePerShare != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 7].Value = unlistedEq.FaceValuePerShare;
                        }
                        if ((unlistedEq.IssuePricePerShare != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 8].Value = unlistedEq.IssuePricePerShare;
                        }
                        if ((unlistedEq.PurchasePricePerShare != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 9].Value = unlistedEq.PurchasePricePerShare;
                        }
                        if ((unlistedEq.ShrTrnfNumberOfShares != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 10].Value = unlistedEq.ShrTrnfNumberOfShares;
                        }
                        if ((unlistedEq.ShrTrnfSaleConsideration != null))
                        {
                            sprUnlisted_Sheet1.Cells[i, 11].Value = unlistedEq.ShrTrnfSaleConsideration;
                        }
                        // Closing balance count and cost are written unconditionally, like the
                        // opening balances.
                        sprUnlisted_Sheet1.Cells[i, 12].Value = unlistedEq.ClsngBalNumberOfShares;
                        sprUnlisted_Sheet1.Cells[i, 13].Value = unlistedEq.ClsngBalCostOfAcquisition;
                        i = (int)Math.Round(i + 1d);
                    }
                }
            }

            if ((ITR7.PartA_GEN1.FilingStatus.LEIDtls != null))
            {
                // The validity date is formatted only when it parses as a date, so a bad value
                // leaves mskLEIDate unchanged rather than throwing.
                if (Information.IsDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
                // CompareString treats null as "", so both a null and an empty LEI number are
                // skipped and the box keeps its current text.
                if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }
        }
    }
}
