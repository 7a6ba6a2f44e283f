/*
 * Builds the general-information part (PartA_GEN1) of an ITR7 JSON object from the form's text
 * boxes, combo boxes, masked date fields and grid sheets. The single method reads each control,
 * trims or parses its text, maps display choices to short codes, and writes the results onto
 * nested JSON objects that it creates itself. Dates are rewritten as yyyy-MM-dd, numbers are
 * parsed through Conversion.Val, and each grid becomes a list by reading rows from the top down to
 * the sheet's NonEmptyRowCount. Optional parts are left unset, or given an N flag, when their
 * controls are empty.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Fills ITR7.PartA_GEN1 in place; the object is passed by ref, and PartA_GEN1 is replaced
        /// by a new instance on every call, so anything already assigned to that part is discarded
        /// rather than merged. Parsing with Conversions.ToDate and Conversions.ToLong follows the
        /// current culture and can throw on text that is not numeric, which stops the whole method
        /// part-way.
        /// </summary>
        private void GeneratePartA_GEN1(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            // Reused scratch variable for every date parsed below; each use assigns it just before
            // formatting, so no value carries over between fields.
            DateTime dtValue;

            // The nested objects are created top-down before any property is written, because each
            // child is reached through its parent and would be null otherwise.
            ITR7.PartA_GEN1 = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json();
            ITR7.PartA_GEN1.OrgFirmInfo = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtAssesseeName.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.PAN = txtPAN.Text;

            #region "Address"
            ITR7.PartA_GEN1.OrgFirmInfo.Address = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson();
            {
                // Short alias for the new address object; every assignment in this block lands on
                // OrgFirmInfo.Address.
                var withBlock = ITR7.PartA_GEN1.OrgFirmInfo.Address;
                withBlock.ResidenceNo = Strings.Trim(txtAddress1.Text);
                withBlock.ResidenceName = Strings.Trim(txtAddress2.Text);
                withBlock.RoadOrStreet = Strings.Trim(txtAddress3.Text);
                withBlock.LocalityOrArea = Strings.Trim(txtAddress4.Text);
                withBlock.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
                // State and country are stored as codes produced by TPITRMod1 from the combo box
                // text, not as the displayed names.
                withBlock.StateCode = TPITRMod1.EncodeState(cboState.Text);
                withBlock.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
                // Conversion.Val reads only the leading numeric part of the text, so "560 001"
                // gives 560 and an empty box gives 0; PinCode is therefore always written, even
                // when the PIN box is blank.
                withBlock.PinCode = Conversions.ToInteger(Conversion.Val(txtPIN.Text));

                // ZipCode is only written for a country other than INDIA (compared in upper case);
                // for INDIA it stays unset. The & evaluates both sides, which is harmless here
                // because neither side has side effects.
                if (Strings.UCase(cboCountry.Text) != "INDIA" & txtZipCode.Text == "")
                {
                    // A fixed placeholder stands in when a foreign address has no zip code
                    // entered.
                    withBlock.ZipCode = "XXXXXX";
                }
                else if (Strings.UCase(cboCountry.Text) != "INDIA" & txtZipCode.Text != "")
                {
                    withBlock.ZipCode = txtZipCode.Text;
                }

                // The phone object is created only when a phone number is typed; a blank STD code
                // then becomes 0 through Val.
                if (txtPhoneNo.Text != "")
                {
                    withBlock.Phone = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson();
                    withBlock.Phone.STDcode = Conversions.ToInteger(Conversion.Val(txtSTDCode.Text));
                    withBlock.Phone.PhoneNo = Conversions.ToLong(Conversion.Val(txtPhoneNo.Text));
                }

                if (txtFax.Text != "")
                {
                    // Unlike the other numbers, the fax text goes straight to Conversions.ToLong
                    // without Val, so any non-digit character other than surrounding spaces raises
                    // an exception instead of being ignored.
                    withBlock.Fax = Conversions.ToLong(Strings.Trim(txtFax.Text));
                }

                if (txtCountryCodeMobileNo1.Text == "")
                {
                    // A blank country code for the first mobile defaults to 91.
                    withBlock.CountryCodeMobile = 91;
                }
                else
                {
                    withBlock.CountryCodeMobile = Conversions.ToInteger(Conversion.Val(txtCountryCodeMobileNo1.Text));
                }

                // MobileNo is always written; a blank box yields 0.
                withBlock.MobileNo = Conversions.ToLong(Conversion.Val(txtMobileNo1.Text));

                // The secondary mobile and its country code are written only when a second number
                // is entered, with the same 91 default for a blank code.
                if (txtMobileNo2.Text != "")
                {
                    if (txtCountryCodeMobileNo2.Text == "")
                    {
                        withBlock.CountryCodeMobileNoSec = 91;
                    }
                    else
                    {
                        withBlock.CountryCodeMobileNoSec = Conversions.ToInteger(Conversion.Val(txtCountryCodeMobileNo2.Text));
                    }
                    withBlock.MobileNoSec = Conversions.ToLong(Conversion.Val(txtMobileNo2.Text));
                }

                withBlock.EmailAddress = Strings.Trim(txtEmail1.Text);
                if (txtEmail2.Text != "")
                {
                    withBlock.EmailAddressSecondary = Strings.Trim(txtEmail2.Text);
                }
            }
            #endregion

            // IsDate guards ToDate so invalid or partly filled mask text becomes an empty string
            // instead of an exception. Parsing follows the current culture, so the same mask text
            // can map to different dates under different settings.
            if (Information.IsDate(mskDOB.Text))
            {
                dtValue = Conversions.ToDate(mskDOB.Text);
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = dtValue.ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = "";
            }

            // Maps the displayed status to a one-character code; any text not listed, including an
            // empty box, writes an empty code.
            switch (cboStatus.Text)
            {
                case "Local Authority":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "4";
                        break;
                    }
                case "AOP/BOI":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "5";
                        if (cboSubStatus.Text != "")
                        {
                            // Takes the text before the first hyphen of the sub-status, untrimmed,
                            // so "X - Y" yields "X " with its trailing space.
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = Strings.Split(cboSubStatus.Text, "-")[0].ToString();
                        }
                        else
                        {
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = "";
                        }
                        break;
                    }
                case "Artificial Juridical Person":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "6";
                        break;
                    }
                case "Domestic Company":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "7";
                        break;
                    }
                default:
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "";
                        break;
                    }
            }

            // Stores only the part before the first colon of the exemption choice; a choice
            // without a colon writes an empty string.
            if (cboSecExemptionClaimed.Text.Contains(":"))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = cboSecExemptionClaimed.Text.Split(':')[0];
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = "";
            }

            #region "Projects / Institutions"
            // Filled rows are read from row 0 to NonEmptyRowCount - 1, so this relies on the
            // entered rows sitting together at the top of the sheet; a blank row between entries
            // would cut off the last ones.
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "Y";
                ITR7.PartA_GEN1.ProjectOrInstDtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson>();
                int lastProjectRow = sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1;
                // The counter i is not declared in this method, so every loop here reuses the same
                // class-level variable.
                for (i = 0; i <= lastProjectRow; i++)
                {
                    var projectDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson();
                    projectDtls.NameOfProjectOrInst = Strings.Trim(sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text);
                    projectDtls.ActivityNature = sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text;
                    // The classification code is the trimmed second hyphen-separated piece:
                    // "Education - 12" gives "12", while "A-B-C" gives "B". Without any hyphen the
                    // code is empty.
                    string[] classificationParts = sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text.Split('-');
                    if (classificationParts.Length > 1)
                    {
                        projectDtls.ClassificationCode = Strings.Trim(classificationParts[1]);
                    }
                    else
                    {
                        projectDtls.ClassificationCode = "";
                    }
                    ITR7.PartA_GEN1.ProjectOrInstDtls.Add(projectDtls);
                }
            }
            else
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "N";
            }
            #endregion

            #region "Registration / Approval"
            // Unlike the project grid, this list and the one below carry no Y/N flag; when the
            // sheet is empty the list is simply left unassigned.
            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderITADtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson>();
                int lastRegRow = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= lastRegRow; i++)
                {
                    var regDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson();
                    // Column 0 is read through Value rather than Text, so the stored string comes
                    // from the cell's underlying value.
                    regDtls.SectionRegistered = Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value);
                    // Any text other than exactly "Yes" is written as the string "false".
                    regDtls.RegSecExmpClaimed = sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text == "Yes" ? "true" : "false";
                    // Approval date (column 2) and effective date (column 5) are each formatted as
                    // yyyy-MM-dd, or left as an empty string when they are not valid dates.
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        dtValue = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text);
                        regDtls.RegApprovalDate = dtValue.ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        regDtls.RegApprovalDate = "";
                    }
                    regDtls.ApprovalRegistrationNo = sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                    regDtls.ApprovingAuthority = sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        dtValue = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text);
                        regDtls.EffectiveDate = dtValue.ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        regDtls.EffectiveDate = "";
                    }
                    ITR7.PartA_GEN1.RegApprUnderITADtls.Add(regDtls);
                }
            }

            // Same row walk and date handling as the grid above, for registrations under other
            // laws; column 1 holds a free-text description copied as-is.
            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderOthITADtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson>();
                int lastOtherRegRow = sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= lastOtherRegRow; i++)
                {
                    var otherRegDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson();
                    otherRegDtls.LawRegistered = Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value);
                    otherRegDtls.OtherLawDesc = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        dtValue = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text);
                        otherRegDtls.RegApprDate = dtValue.ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        otherRegDtls.RegApprDate = "";
                    }
                    otherRegDtls.ApprovalRegistrationNo = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                    otherRegDtls.ApprovingAuthority = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        dtValue = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text);
                        otherRegDtls.EffectiveDate = dtValue.ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        otherRegDtls.EffectiveDate = "";
                    }
                    ITR7.PartA_GEN1.RegApprUnderOthITADtls.Add(otherRegDtls);
                }
            }
            #endregion

            #region "Filing Status"
            ITR7.PartA_GEN1.FilingStatus = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson();
            ITR7.PartA_GEN1.FilingStatus.ReturnFileSec = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson();
            // Reads the first two characters of the return-code choice as the section number, e.g.
            // "12 - ..." gives 12; if those two characters are not numeric ToInteger throws. An
            // empty choice writes 11.
            if (cboReturnCode.Text != "")
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = 11;
            }

            // The selected text is copied unchanged onto OrgFirmInfo, not onto FilingStatus.
            ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec = cboReturnFurnished.Text;

            // ReceiptNo is set only when an acknowledgement number is typed; like the fax number
            // it is converted without Val, so non-numeric text throws.
            if (txtOrgAckNo.Text != "")
            {
                ITR7.PartA_GEN1.FilingStatus.ReceiptNo = Conversions.ToLong(Strings.Trim(txtOrgAckNo.Text));
            }

            // Unlike the incorporation date, an invalid original filing date or notice date leaves
            // the field unset instead of writing an empty string.
            if (Information.IsDate(mskRetDate.Text))
            {
                dtValue = Conversions.ToDate(mskRetDate.Text);
                ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate = dtValue.ToString("yyyy-MM-dd");
            }

            ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs = txtUniqueNumNoticeUs.Text;

            if (Information.IsDate(mskNoticeDate.Text))
            {
                dtValue = Conversions.ToDate(mskNoticeDate.Text);
                ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec = dtValue.ToString("yyyy-MM-dd");
            }

            string resStatus;
            // Only the two exact texts are mapped; anything else, including an empty box, is
            // treated as RES.
            switch (cboResStatus.Text)
            {
                case "Non-Resident":
                    {
                        resStatus = "NRI";
                        break;
                    }
                case "R-NOR":
                    {
                        resStatus = "NOR";
                        break;
                    }
                default:
                    {
                        resStatus = "RES";
                        break;
                    }
            }
            ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = resStatus;

            // Exact "Yes" and "No" set the flag; any other text leaves ClaimUS9090A91Flg unset.
            if (cboFSI.Text == "Yes")
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "YES";
            }
            else if (cboFSI.Text == "No")
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "NO";
            }

            if (cboCapacityReprYesNo.Text != "")
            {
                // Answering Yes always sets the flag, but the representative details object is
                // built only when a name is also entered; PAN is added only when its mask is
                // non-empty.
                if (cboCapacityReprYesNo.Text == "Yes")
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                    if (txtReprName.Text != "")
                    {
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text;
                        if (cboRepCapacity.Text.Contains("-"))
                        {
                            // Capacity is the trimmed text before the first hyphen of the choice;
                            // a choice without a hyphen gives an empty string.
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Strings.Trim(cboRepCapacity.Text.Split('-')[0]);
                        }
                        else
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                        }
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text;
                        if (mskReprPAN.Text != "")
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                        }
                    }
                }
                else if (cboCapacityReprYesNo.Text == "No")
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
                }
            }

            // Each firm row gives a name from the cell value and a PAN forced to upper case; an
            // empty sheet writes only the N flag.
            if (sprFirm_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson();
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson>();
                int lastFirmRow = sprFirm_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= lastFirmRow; i++)
                {
                    var firmDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson();
                    firmDtls.NameOfFirm = Conversions.ToString(sprFirm_Sheet1.Cells[i, 0].Value);
                    firmDtls.PAN = Strings.UCase(sprFirm_Sheet1.Cells[i, 1].Text);
                    ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls.Add(firmDtls);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "N";
            }

            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                int lastUnlistedRow = sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= lastUnlistedRow; i++)
                {
                    // Alias to the unlisted-shares sheet, reassigned on each pass but always
                    // pointing to the same sheet.
                    var withBlock1 = sprUnlisted_Sheet1;
                    var shareDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    shareDtls.NameOfCompany = Strings.Trim(withBlock1.Cells[i, 0].Text);
                    shareDtls.CompanyType = Conversions.ToString(withBlock1.Cells[i, 1].Value);
                    if (withBlock1.Cells[i, 2].Text != "")
                    {
                        shareDtls.PAN = Strings.Trim(withBlock1.Cells[i, 2].Text);
                    }
                    // Opening and closing balances (columns 3, 4, 12 and 13) are always written
                    // and become 0 when blank. Conversions.ToLong rounds a fractional Val result
                    // to the nearest even integer at halves, so 10.5 gives 10 and 11.5 gives 12.
                    shareDtls.OpngBalNumberOfShares = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 3].Value));
                    shareDtls.OpngBalCostOfAcquisition = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 4].Value));
                    // Columns 5 and 7 to 11 are optional and written only when the cell shows
                    // text; column 6 is not read at all.
                    if (withBlock1.Cells[i, 5].Text != "")
                    {
                        shareDtls.ShrAcqDurYrNumberOfShares = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 5].Value));
                    }
                    if (withBlock1.Cells[i, 7].Text != "")
                    {
                        shareDtls.FaceValuePerShare = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 7].Value));
                    }
                    if (withBlock1.Cells[i, 8].Text != "")
                    {
                        shareDtls.IssuePricePerShare = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 8].Value));
                    }
                    if (withBlock1.Cells[i, 9].Text != "")
                    {
                        shareDtls.PurchasePricePerShare = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 9].Value));
                    }
                    if (withBlock1.Cells[i, 10].Text != "")
                    {
                        shareDtls.ShrTrnfNumberOfShares = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 10].Value));
                    }
                    if (withBlock1.Cells[i, 11].Text != "")
                    {
                        shareDtls.ShrTrnfSaleConsideration = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 11].Value));
                    }
                    shareDtls.ClsngBalNumberOfShares = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 12].Value));
                    shareDtls.ClsngBalCostOfAcquisition = Conversions.ToLong(Conversion.Val(withBlock1.Cells[i, 13].Value));
                    ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(shareDtls);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }

            // The LEI block is created when either the date is valid or a number is typed; |
            // evaluates both tests. An invalid date with a number present writes an empty
            // ValidUptoDate.
            if (Information.IsDate(mskLEIDate.Text) | txtLEIno.Text != "")
            {
                ITR7.PartA_GEN1.FilingStatus.LEIDtls = new ITR7_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.LEIDtlsJSon();
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Information.IsDate(mskLEIDate.Text) ? Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd") : "";
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEIno.Text;
            }
            #endregion
        }
    }
}
