/*
 * Builds the PartA_GEN1 section of an ITR7 JSON object from the form's controls, in one pass that
 * starts by replacing any existing PartA_GEN1. Identity, address and contact fields are copied
 * from text boxes, and combo box texts are mapped to code strings. Each grid sheet's non-empty
 * rows are then read into lists, and filing status, representative, partner-firm, unlisted-share
 * and LEI details are filled last. Numbers mostly go through Conversion.Val, so blank or
 * non-numeric text becomes 0. Dates are written as yyyy-MM-dd only when Information.IsDate accepts
 * the text. All row loops share the form member i, so each loop overwrites it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Several optional parts, such as zip code, phone, fax, secondary mobile, secondary email,
        /// receipt number and some dates, are set only when their input is present, so they
        /// otherwise keep the defaults of the JSON types.
        /// </summary>
        private void GeneratePartA_GEN1(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // A new PartA_GEN1 is assigned, so nothing from an earlier call on the same ITR7
            // object survives into this section.
            ITR7.PartA_GEN1 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json();
            ITR7.PartA_GEN1.OrgFirmInfo = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson();
            // Trim drops spaces around the name; unlike this, the PAN on the next line is copied
            // exactly as typed.
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName = Conversions.ToString(Strings.Trim(Conversions.ToString(txtAssesseeName.Text)));
            ITR7.PartA_GEN1.OrgFirmInfo.PAN = Conversions.ToString(txtPAN.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo = Conversions.ToString(Strings.Trim(Conversions.ToString(txtAddress1.Text)));
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName = Conversions.ToString(Strings.Trim(Conversions.ToString(txtAddress2.Text)));
            ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet = Conversions.ToString(Strings.Trim(Conversions.ToString(txtAddress3.Text)));
            ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea = Conversions.ToString(Strings.Trim(Conversions.ToString(txtAddress4.Text)));
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict = Conversions.ToString(Strings.Trim(Conversions.ToString(txtCity.Text)));
            // State and country are not stored as typed: TPITRMod1 turns the combo box display
            // text into the codes placed in the JSON.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode = TPITRMod1.EncodeState(Conversions.ToString(cboState.Text));
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode = TPITRMod1.GetCountryCode(Conversions.ToString(cboCountry.Text));
            // Conversion.Val reads the leading numeric part of the text and skips blanks, so "560
            // 001" gives 560001 and an empty box gives 0. Math.Round then makes the double whole
            // before the cast to int.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode = (int)System.Math.Round(Conversion.Val(txtPIN.Text));
            // The UCase comparison makes any casing of "India" count as India. For India no
            // ZipCode is set at all. For other countries a blank zip becomes the fixed placeholder
            // string and a filled one is copied as typed.
            if (Operators.CompareString(Strings.UCase(Conversions.ToString(cboCountry.Text)), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) == 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = "XXXXXX";
            }
            else if (Operators.CompareString(Strings.UCase(Conversions.ToString(cboCountry.Text)), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = Conversions.ToString(txtZipCode.Text);
            }

            // The Phone object exists only when a phone number was entered. Its STD code comes
            // from its own box and becomes 0 when that box is blank.
            if (Operators.CompareString(txtPhoneNo.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson();
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode = (int)System.Math.Round(Conversion.Val(txtSTDCode.Text));
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo = (long)System.Math.Round(Conversion.Val(txtPhoneNo.Text));
            }

            if (Operators.CompareString(txtFax.Text, "", false) != 0)
            {
                // Fax uses Conversions.ToLong instead of Val, so the trimmed text must be a whole
                // number; a non-numeric fax number raises a cast exception instead of giving 0.
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax = Conversions.ToLong(Strings.Trim(Conversions.ToString(txtFax.Text)));
            }

            // A blank country code for the primary mobile defaults to 91. Any other text goes
            // through Val, so "+44" reads as 44.
            if (Operators.CompareString(txtCountryCodeMobileNo1.Text, "", false) == 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = (int)System.Math.Round(Conversion.Val(txtCountryCodeMobileNo1.Text));
            }

            // MobileNo is always written, even when the box is blank, in which case Val gives 0.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo = (long)System.Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The secondary mobile pair is written only when a second number exists. Its country
            // code defaults to 91 on its own, separately from the primary one.
            if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
            {
                if (Operators.CompareString(txtCountryCodeMobileNo2.Text, "", false) == 0)
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }
                else
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = (int)System.Math.Round(Conversion.Val(txtCountryCodeMobileNo2.Text));
                }

                ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec = (long)System.Math.Round(Conversion.Val(txtMobileNo2.Text));
            }

            // The primary email is always written, trimmed. The secondary one is tested against ""
            // before trimming, so a box holding only spaces still gets written, as an empty
            // string.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress = Conversions.ToString(Strings.Trim(Conversions.ToString(txtEmail1.Text)));
            if (Operators.CompareString(txtEmail2.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary = Conversions.ToString(Strings.Trim(Conversions.ToString(txtEmail2.Text)));
            }

            // A date the form cannot parse is written as an empty string rather than left unset.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = Conversions.ToDate(mskDOB.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = "";
            }

            // The null-coalesce lets a null combo text fall to the default case. Any text not
            // listed, including blank, yields an empty StatusOrCompanyType.
            switch (cboStatus.Text ?? "")
            {
                case "Local Authority":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "4";
                        break;
                    }
                case "AOP/BOI":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "5";
                        // SubStatus is read only for AOP/BOI. It is the text before the first "-"
                        // with no trimming, so "X - Y" gives "X " including the space.
                        if (Operators.CompareString(cboSubStatus.Text, "", false) != 0)
                        {
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = Conversions.ToString(Strings.Split(cboSubStatus.Text, "-", -1, CompareMethod.Binary)[0]);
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

            // Only the part before the first ':' is kept, so "X:Y:Z" gives "X". Text without a
            // colon gives "".
            if (cboSecExemptionClaimed.Text.Contains(":"))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = cboSecExemptionClaimed.Text.Split(':')[0];
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = "";
            }

            // Rows are read by position from 0 to NonEmptyRowCount - 1. The flag is "Y" with a
            // filled list when any row exists, and "N" with no list otherwise.
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "Y";
                ITR7.PartA_GEN1.ProjectOrInstDtls = new List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson>();
                int loopTo = sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var projectOrInstitute = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson();
                    projectOrInstitute.NameOfProjectOrInst = Conversions.ToString(Strings.Trim(Conversions.ToString(sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text)));
                    projectOrInstitute.ActivityNature = Conversions.ToString(sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text);
                    string[] arrClassfctnCode;
                    // The classification code is the trimmed second piece after splitting on '-',
                    // so "A - B" gives "B" and "A-B-C" also gives "B". A cell with no dash gives
                    // "".
                    arrClassfctnCode = Conversions.ToString(sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text).Split('-');
                    if (arrClassfctnCode.Length > 1)
                    {
                        projectOrInstitute.ClassificationCode = Conversions.ToString(Strings.Trim(arrClassfctnCode[1]));
                    }
                    else
                    {
                        projectOrInstitute.ClassificationCode = "";
                    }

                    ITR7.PartA_GEN1.ProjectOrInstDtls.Add(projectOrInstitute);
                }
            }
            else
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "N";
            }

            // Unlike the project list, this list has no Y/N flag. When the sheet is empty,
            // RegApprUnderITADtls is simply not created.
            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderITADtls = new List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson>();
                int loopTo1 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var regapprvItInformation = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson();
                    regapprvItInformation.SectionRegistered = Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value);
                    // Only the exact text "Yes" gives the string "true"; every other cell text,
                    // including blank, gives "false".
                    regapprvItInformation.RegSecExmpClaimed = Conversions.ToString(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text, "Yes", false) == 0 ? "true" : "false");
                    // Both approval dates in a row fall back to "" when the cell text is not a
                    // valid date. The registration number and authority are copied without
                    // trimming.
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text))
                        regapprvItInformation.RegApprovalDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    else
                        regapprvItInformation.RegApprovalDate = "";
                    regapprvItInformation.ApprovalRegistrationNo = sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                    regapprvItInformation.ApprovingAuthority = sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text))
                        regapprvItInformation.EffectiveDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    else
                        regapprvItInformation.EffectiveDate = "";
                    ITR7.PartA_GEN1.RegApprUnderITADtls.Add(regapprvItInformation);
                }
            }

            // This follows the same pattern for registrations under other laws. Column 1 fills
            // OtherLawDesc in place of the exemption-claimed flag, and the list stays uncreated
            // when the sheet has no rows.
            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderOthITADtls = new List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson>();
                int loopTo2 = sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var regapprvotherItInformation = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson();
                    regapprvotherItInformation.LawRegistered = Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value);
                    regapprvotherItInformation.OtherLawDesc = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text))
                        regapprvotherItInformation.RegApprDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    else
                        regapprvotherItInformation.RegApprDate = "";
                    regapprvotherItInformation.ApprovalRegistrationNo = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                    regapprvotherItInformation.ApprovingAuthority = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text))
                        regapprvotherItInformation.EffectiveDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    else
                        regapprvotherItInformation.EffectiveDate = "";
                    ITR7.PartA_GEN1.RegApprUnderOthITADtls.Add(regapprvotherItInformation);
                }
            }

            // FilingStatus and ReturnFileSec are always created, even when none of the filing
            // inputs are filled.
            ITR7.PartA_GEN1.FilingStatus = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson();
            ITR7.PartA_GEN1.FilingStatus.ReturnFileSec = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson();
            // IncomeTaxSec is the first two characters of the return code, so "11 - text" gives
            // 11. Conversions.ToInteger throws if those two characters are not numeric. A blank
            // combo defaults to 21.
            if (Operators.CompareString(cboReturnCode.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger(Strings.Left(Conversions.ToString(cboReturnCode.Text), 2));
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger("21");
            }

            // The section the return is furnished under is stored on OrgFirmInfo, not on
            // FilingStatus, and is copied as full combo text.
            ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec = Conversions.ToString(cboReturnFurnished.Text);
            // The receipt number is set only when entered, and like fax it must convert fully to a
            // long.
            if (Operators.CompareString(txtOrgAckNo.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ReceiptNo = Conversions.ToLong(Strings.Trim(Conversions.ToString(txtOrgAckNo.Text)));
            }

            // The original return date and the notice date are set only when valid; otherwise they
            // stay unset rather than "". UniqueNumNoticeUs, between them, is always copied.
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate = Conversions.ToDate(mskRetDate.Text).ToString("yyyy-MM-dd");
            }

            ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs = Conversions.ToString(txtUniqueNumNoticeUs.Text);
            if (Information.IsDate(mskNoticeDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec = Conversions.ToDate(mskNoticeDate.Text).ToString("yyyy-MM-dd");
            }

            // Only the exact texts "Non-Resident" and "R-NOR" map to NRI and NOR. Anything else,
            // including blank, is treated as resident.
            switch (cboResStatus.Text ?? "")
            {
                case "Non-Resident":
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "NRI";
                        break;
                    }
                case "R-NOR":
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "NOR";
                        break;
                    }

                default:
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "RES";
                        break;
                    }
            }

            // The flag is written only for exact "Yes" or "No"; any other text leaves
            // ClaimUS9090A91Flg unset.
            if (Operators.CompareString(cboFSI.Text, "Yes", false) == 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "YES";
            }
            else if (Operators.CompareString(cboFSI.Text, "No", false) == 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "NO";
            }

            // A blank Yes/No combo leaves AsseseeRepFlg unset. "No" sets "N", and "Yes" sets "Y"
            // before the representative details are considered.
            if (Operators.CompareString(cboCapacityReprYesNo.Text, "", false) != 0)
            {
                if (Operators.CompareString(cboCapacityReprYesNo.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                    // Operators.CompareString treats null as an empty string, so an empty name
                    // skips the AssesseeRep object while the flag still says "Y".
                    if (Operators.CompareString(txtReprName.Text, null, false) != 0)
                    {
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName = Conversions.ToString(txtReprName.Text);
                        // The capacity code is the trimmed text before the first '-', so "A - B"
                        // gives "A". Text without a dash gives "".
                        if (cboRepCapacity.Text.Contains("-"))
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Conversions.ToString(Strings.Trim(cboRepCapacity.Text.Split('-')[0]));
                        }
                        else
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                        }

                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = Conversions.ToString(txtReprAddress.Text);
                        // RepPAN is written only when the masked box text is non-empty; otherwise
                        // it is left unset.
                        if (Operators.CompareString(mskReprPAN.Text, "", false) != 0)
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = Conversions.ToString(mskReprPAN.Text);
                        }
                    }
                }
                else if (Operators.CompareString(cboCapacityReprYesNo.Text, "No", false) == 0)
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
                }
            }

            // Each partner row takes the firm name from the cell Value and the PAN from the cell
            // Text, upper-cased. An empty sheet sets the flag to "N" with no PartnerInFirm object.
            if (sprFirm_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson();
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls = new List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson>();
                int loopTo3 = sprFirm_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var firmPartnerinfo = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson();
                    firmPartnerinfo.NameOfFirm = Conversions.ToString(sprFirm_Sheet1.Cells[i, 0].Value);
                    firmPartnerinfo.PAN = Strings.UCase(sprFirm_Sheet1.Cells[i, 1].Text);
                    ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls.Add(firmPartnerinfo);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "N";
            }

            // Each unlisted-company row always gets the opening and closing share counts and costs
            // from columns 3, 4, 12 and 13, which are 0 when blank. Columns 5 and 7 to 11 are
            // written only when their cell text is non-empty.
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                int loopTo4 = sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var unlistedCmpnyEquityShares = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    unlistedCmpnyEquityShares.NameOfCompany = Conversions.ToString(Strings.Trim(Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 0].Text)));
                    unlistedCmpnyEquityShares.CompanyType = Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 1].Value);
                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false) != 0)
                    {
                        // The company PAN is optional per row: it is trimmed and set only when the
                        // cell has text.
                        unlistedCmpnyEquityShares.PAN = Conversions.ToString(Strings.Trim(Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 2].Text)));
                    }

                    // Val reads the cell Value, unwrapped by GetObjectValue, and Math.Round uses
                    // banker's rounding by default. So 10.5 becomes 10 and 11.5 becomes 12 before
                    // the cast to long.
                    unlistedCmpnyEquityShares.OpngBalNumberOfShares = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 3].Value)));
                    unlistedCmpnyEquityShares.OpngBalCostOfAcquisition = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 4].Value)));
                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.ShrAcqDurYrNumberOfShares = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 5].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.FaceValuePerShare = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 7].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.IssuePricePerShare = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 8].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.PurchasePricePerShare = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 9].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.ShrTrnfNumberOfShares = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 10].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false) != 0)
                    {
                        unlistedCmpnyEquityShares.ShrTrnfSaleConsideration = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 11].Value)));
                    }

                    unlistedCmpnyEquityShares.ClsngBalNumberOfShares = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 12].Value)));
                    unlistedCmpnyEquityShares.ClsngBalCostOfAcquisition = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 13].Value)));
                    ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(unlistedCmpnyEquityShares);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }

            // Either a valid LEI date or a non-empty LEI number creates LEIDtls. Both
            // ValidUptoDate and LEINumber are then set from their boxes.
            if (Information.IsDate(mskLEIDate.Text) | Operators.CompareString(txtLEIno.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.FilingStatus.LEIDtls = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.LEIDtlsJSon();
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = Conversions.ToString(txtLEIno.Text);
            }
        }
    }
}
