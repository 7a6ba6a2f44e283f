/*
 * Builds an ITR-4 return as a nested object tree from the form's text boxes, combo boxes and
 * spreadsheet grids, then serializes it with Newtonsoft.Json and writes it to the given path.
 * GenerateJson fills the tree one section at a time in a fixed order: creation and personal info,
 * filing status, income and deductions, tax computation, taxes paid and refund, the deduction
 * schedules, the business schedule, and finally the tax-credit schedules. Many optional sections
 * are created only when a controlling total is positive or a grid has rows. Amounts are parsed
 * with Conversion.Val and rounded to whole numbers. The shared flag blnSaveReturn picks the
 * ending: a save run returns the string True and leaves the flag set, while any other run passes
 * the written file to TPITRMod1.ConvertJSONToString, clears the flag and returns null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR4_25
    {
        /// <summary>
        /// Builds the complete return from the current state of the form and writes it to streRF,
        /// replacing any file already there. Each section object is created with new before its
        /// properties are assigned. Nothing touches the disk until the whole tree is finished. An
        /// exception thrown partway through, such as Conversions.ToLong on text that is not a
        /// number, therefore ends the call with the previous file unchanged. The result is the
        /// string True in save mode and null otherwise.
        /// </summary>
        private string GenerateJson(string streRF)
        {
            // Stays null on the normal path. Only the save branch at the end replaces it, so a
            // caller can tell the two modes apart by the result.
            string GenerateJsonRet = default;
            // Stored on the form before anything else, so filePath names the target even if
            // building the tree fails later.
            filePath = streRF;
            // The root and its ITR and ITR4 levels are created first. Every section below, from
            // CreationInfo to the tax-credit schedules, is attached to this single ITR4 object.
            ITR4_25MainJson obj_ITR_Json_MAIN = new ITR4_25MainJson();
            obj_ITR_Json_MAIN.ITR = new ITR4_25MainJson.ITRJson();
            obj_ITR_Json_MAIN.ITR.ITR4 = new ITR4_25MainJson.ITRJson.ITR4Json();
            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo = new ITR4_25MainJson.ITRJson.CreationinfoJson();
            // This is the version string of the running executable as WinForms reports it. The
            // software identifier from TPITRMod1 fills both creator fields below.
            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            // Uses the local clock at the moment of generation. The .NET custom format renders it
            // as a four-digit year, two-digit month and two-digit day joined by hyphens.
            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
            // Only non-blank text is sent. The value is trimmed before it is compared with an
            // empty string, so a box holding only spaces leaves IntermediaryCity unassigned
            // instead of producing an empty value.
            if (Operators.CompareString(Strings.Trim(txtIntermediaryCity.Text), "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }

            obj_ITR_Json_MAIN.ITR.ITR4.CreationInfo.Digest = "-";
            // The form name and description are fixed literals. Only the assessment year below
            // depends on program state.
            obj_ITR_Json_MAIN.ITR.ITR4.Form_ITR4 = new ITR4_25MainJson.ITRJson.Form_ITR4JSON();
            obj_ITR_Json_MAIN.ITR.ITR4.Form_ITR4.FormName = "ITR-4";
            obj_ITR_Json_MAIN.ITR.ITR4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
            // Strings.Mid is 1-based, so this keeps the first four characters of TPITRMod1.strAY.
            // A string such as 'ABCD-EF' yields 'ABCD', and a shorter string is returned whole.
            obj_ITR_Json_MAIN.ITR.ITR4.Form_ITR4.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo = new ITR4_25MainJson.ITRJson.PersonalInfoJson();
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.AssesseeName = new ITR4_25MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON();
            // Name parts are trimmed but keep the case the user typed. The surname box feeds
            // SurNameOrOrgName.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            // Middle Name can be blank
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            // The PAN is only trimmed. Unlike the representative PAN further down, it is not
            // upper-cased here.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.PAN = Strings.Trim(txtPAN.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address = new ITR4_25MainJson.ITRJson.PersonalInfoJson.AddressJSON();
            // The four address boxes map in order to residence number, residence name, road and
            // locality, each trimmed. None of them is checked for blank text.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.ResidenceName = Strings.Trim(txtAddress2.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            // State and country names are turned into codes by TPITRMod1.EncodeState and
            // TPITRMod1.GetCountryCode, which receive the combo text untrimmed.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // Conversion.Val ignores spaces, reads digits up to the first character it cannot use,
            // and returns 0 for blank text. So '123 456' becomes 123456 and a blank PIN becomes 0.
            // Math.Round turns the double into a whole number before the cast to long.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.PinCode = (long)Math.Round(Conversion.Val(txtPIN.Text));
            // ZipCode is assigned only for addresses outside India. The country text is
            // upper-cased before the comparison, so 'India' and 'india' both count as India and
            // leave ZipCode unassigned. A foreign address with an empty zip box gets the literal
            // XXXXXX. The emptiness test uses untrimmed text, so a box of spaces counts as a zip.
            // Both operands of & are always evaluated.
            if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX";
            }
            else if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) != 0)
            {
                // The zip is passed exactly as typed, without trimming or upper-casing.
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.ZipCode = txtZipCode.Text;
            }

            // The landline block, including the STD code, is created only when the trimmed phone
            // text is non-empty. A blank phone leaves Phone unassigned even if an STD code was
            // entered.
            if (Operators.CompareString(txtPhoneNo.Text.Trim(), "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.Phone = new ITR4_25MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson();
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = (long)Math.Round(Conversion.Val(txtSTDCode.Text));
                // PhoneNo is a string but goes through Val first, so spaces and leading zeros are
                // lost: '022 1234' becomes 221234 and is sent as '221234'. Anything after the
                // first non-numeric character is also dropped.
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Conversions.ToString(Conversion.Val(Strings.Trim(txtPhoneNo.Text)));
            }

            // The primary mobile fields are always written. Blank boxes produce 0 for both the
            // country code and the number.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = (long)Math.Round(Conversion.Val(txtMobCon.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The secondary mobile is added only when its box is not empty. The test uses
            // untrimmed text, so a box holding only spaces still enters the block, and Val then
            // yields 0 for the number.
            if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = (long)Math.Round(Conversion.Val(txtMobCon1.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(Strings.Trim(txtMobileNo2.Text)));
            }

            // The primary email passes through TPITRMod1.TrimSpaces. The secondary email is only
            // trimmed and is written even when empty.
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmailAddressSec.Text);

            // DOB is set only when the masked text parses as a date under the current culture; a
            // partly filled mask leaves it unassigned. Conversions.ToDate parses with the same
            // culture, and the result is written as year-month-day.
            if (Information.IsDate(mskDOB.Text))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }

            // Text shaped 'label : CODE' sends the trimmed piece after the first colon; if there
            // are more colons, only that second piece is used. Empty text sends NA. Non-empty text
            // without a colon leaves EmployerCategory unassigned.
            if (cboEmployerCategory.Text.Contains(":"))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.EmployerCategory = Strings.Trim(cboEmployerCategory.Text.Split(':')[1]);
            }
            else if (Operators.CompareString(cboEmployerCategory.Text, "", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.EmployerCategory = "NA";
            }

            // These are exact, case-sensitive matches: HUF maps to H and Firm maps to F. Any other
            // text, including an empty combo, falls through to I. The same exact Firm test is
            // repeated later to gate Schedule80D and the firm-only salary and interest field.
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Status = "H";
            }
            else if (Operators.CompareString(cboStatus.Text, "Firm", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Status = "F";
            }
            else
            {
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.Status = "I";
            }

            // 05-08-2018
            if (Operators.CompareString(txtAadharNo.Text, "", false) != 0)
            {
                // Aadhaar is sent only when its box is not empty. The test uses untrimmed text,
                // and the value goes through TPITRMod1.TrimSpaces.
                obj_ITR_Json_MAIN.ITR.ITR4.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
            }

            // Filing status is always created. The return-filing section number is chosen first,
            // from cboReturnCode.
            obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus = new ITR4_25MainJson.ITRJson.FilingstatusJson();
            if (Operators.CompareString(cboReturnCode.Text, "", false) == 0)
            {
                // An empty combo falls back to the fixed code 11, which Conversions.ToLong turns
                // into a long.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong("11");
            }
            // AY22-23 2-8-2022
            else
            {
                // Otherwise the code is the text before the first hyphen, so '17-label' gives 17.
                // Conversions.ToLong throws when that leading part is not a number, which aborts
                // generation before anything is written.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong(Interaction.IIf(cboReturnCode.Text == null, "11", Strings.Split(cboReturnCode.Text, "-", -1, CompareMethod.Binary)[0]));
            }

            // AY23-24 2-8-2023
            if (cboOutNewTax.SelectedIndex == 0)    // Yes
            {
                // SelectedIndex 0, 1 and 2 of cboOutNewTax map to Y, N and NA. With no item
                // selected the index is -1, none of the three branches runs, and every opt-out
                // field stays unassigned. Only one branch can run, so each can write the shared
                // Form10IEADate and Form10IEAAckNo fields without overwriting another.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "Y";
                // The first pair of controls, mskForm10IEADate and txtForm10IEAAckNo, feeds the
                // _AY24_25 fields. It is read only when the combo text also contains Yes, and that
                // check is case-sensitive.
                if (cboOutNewTax.Text.Contains("Yes"))  // Yes
                {
                    // The date is written only if the masked text parses. An empty or partial mask
                    // leaves the field unassigned rather than throwing.
                    if (Information.IsDate(mskForm10IEADate.Text))
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEADate_AY24_25 = Strings.Format(Conversions.ToDate(mskForm10IEADate.Text), "yyyy-MM-dd");
                    }

                    // The Val > 0 test keeps blank or zero acknowledgement numbers out.
                    // Conversions.ToLong then parses the whole trimmed text, so the box must hold
                    // only digits. '123' converts, while text with letters after the digits passes
                    // the Val test and then throws.
                    if (Conversion.Val(txtForm10IEAAckNo.Text) > 0d)
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEAAckNo_AY24_25 = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo.Text));
                    }
                }

                // Y only when cbo1 reads exactly Yes. An empty combo or any other text produces N.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Yes_ContOptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo1.Text, "Yes", false) == 0, "Y", "N"));

                // When cbo1 is No, the controls with suffix 1 fill the plain Form10IEADate and
                // Form10IEAAckNo fields, using the same parse and Val rules as above.
                if (Operators.CompareString(cbo1.Text, "No", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate1.Text))
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate1.Text), "yyyy-MM-dd");
                    }

                    if (Conversion.Val(txtForm10IEAAckNo1.Text) > 0d)
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo1.Text));
                    }
                }
            }

            else if (cboOutNewTax.SelectedIndex == 1)
            {
                // The N branch records cbo2 as Y or N. When cbo2 is Yes, it reads the controls
                // with suffix 2 into the plain Form10IEA fields.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "N";
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.No_OptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo2.Text, "Yes", false) == 0, "Y", "N"));
                if (Operators.CompareString(cbo2.Text, "Yes", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate2.Text))
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate2.Text), "yyyy-MM-dd");
                    }

                    if (Conversion.Val(txtForm10IEAAckNo2.Text) > 0d)
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo2.Text));
                    }
                }
            }

            else if (cboOutNewTax.SelectedIndex == 2)
            {
                // The NA branch follows the same pattern, using cbo3 and the controls with suffix
                // 3.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "NA";
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.NA_OptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo3.Text, "Yes", false) == 0, "Y", "N"));
                if (Operators.CompareString(cbo3.Text, "Yes", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate3.Text))
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate3.Text), "yyyy-MM-dd");
                    }

                    if (Conversion.Val(txtForm10IEAAckNo3.Text) > 0d)
                    {
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo3.Text));
                    }
                }
            }

            // When cboSevenProvo is exactly Yes, each of the three conditions below gets its own
            // Y/N flag and, when Y, an amount. Any other text sets only SeventhProvisio139 to N
            // and leaves every flag, amount and detail row unassigned.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y";
                // The deposit flag turns Y from either the combo or a positive amount, and the |
                // operator evaluates both sides. A combo left at No with 5000 in the box still
                // sends Y with AmtSeventhProvisio139i 5000. A combo of Yes with an empty box sends
                // Y with 0.
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0d)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(txtDiposited1Crore.Text));
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }

                // The travel and electricity flags depend only on their combos. Their amounts are
                // read only when the combo is Yes, so an amount typed while the combo is No is not
                // sent.
                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }

                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }
                
                // The clause iv flag comes from its combo. The detail rows below are added
                // whenever their grid has rows, whatever this flag says.
                if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "N";
                }

                // Detail rows run from 0 to NonEmptyRowCount - 1. Column 0 supplies the nature and
                // column 1 the amount, rounded to a whole number. A row count of 0 leaves the list
                // unassigned.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls = new List<ITR4_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                    for (int Iterclauseiv7provisio139ii = 0; Iterclauseiv7provisio139ii <= (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1); Iterclauseiv7provisio139ii++)
                    {
                        ITR4_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson clauseiv7provisio139iDtlsGet = new ITR4_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                        clauseiv7provisio139iDtlsGet.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[(int)Iterclauseiv7provisio139ii, 0].Value);
                        clauseiv7provisio139iDtlsGet.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[(int)Iterclauseiv7provisio139ii, 1].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iDtlsGet);

                    }
                }
            }
            else
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N";
            }

            // Receipt and notice numbers are trimmed and sent only when they are non-blank after
            // trimming.
            if (Operators.CompareString(txtAcknowNo.Text.Trim(), "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.ReceiptNo = Strings.Trim(txtAcknowNo.Text);
            }

            if (Operators.CompareString(txtNoticeNo.Text.Trim(), "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.NoticeNo = Strings.Trim(txtNoticeNo.Text);
            }

            // Each date field here is sent only when its text parses as a date. Otherwise it stays
            // unassigned rather than being sent empty.
            if (Information.IsDate(txtRetDate.Text))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
            }

            if (Information.IsDate(mskNoticeDate.Text))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }

            // The representative block exists only when the combo is exactly Yes. Otherwise only
            // the flag N is sent.
            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y";
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep = new ITR4_25MainJson.ITRJson.AssesseeRepJson();
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Strings.Trim(txtReprName.Text);
                if (Operators.CompareString(cboRepCapacity.Text, "", false) != 0)
                {
                    // RepCapacity is the first character of the combo text, upper-cased, so text
                    // beginning with 'x' sends 'X'. The non-empty check just before guarantees
                    // that Substring(0, 1) has a character to take.
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "";
                }

                // The address is sent untrimmed. The PAN is upper-cased from the masked box, and
                // the Aadhaar goes through TPITRMod1.TrimSpaces.
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text;
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = Strings.UCase(mskReprPAN.Text);
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = TPITRMod1.TrimSpaces(txtReprAadhar.Text);
            }
            else
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N";
            }

            // The due date comes from a combo whose text must parse as a date. Any other text
            // leaves ItrFilingDueDate unassigned.
            if (Information.IsDate(cboITRDueDate.Text))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            }

            // Each figure in this section is copied from a text box through Val and Math.Round.
            // Math.Round sends halves to the nearest even number, so 2.5 becomes 2 and 3.5 becomes
            // 4. Val stops at the first comma, so text such as '1,50,000' is read as 1.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions = new ITR4_25MainJson.ITRJson.IncomedeductionsJson();
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = (long)Math.Round(Conversion.Val(txtBusinessIncome.Text));
            // GrossSalary sums the three components and rounds once, so it can differ from the
            // three rounded parts below. For 100.4 + 200.4 + 0.4 = 301.2 it sends 301, while the
            // parts round to 100, 200 and 0.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.GrossSalary = (long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.Salary = (long)Math.Round(Conversion.Val(txtSal.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.PerquisitesValue = (long)Math.Round(Conversion.Val(txtSalPer.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.ProfitsInSalary = (long)Math.Round(Conversion.Val(txtSalLieu.Text));
            // IncomeNotified89A is always written. The per-country rows are attached only when
            // this amount is positive.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeNotified89A = (long)Math.Round(Conversion.Val(txtSalNotified89A.Text));
            // 09-02-23
            if (Conversion.Val(txtSalNotified89A.Text) > 0d)
            {
                // Rows of sprSal89A give the country code (column 0) and the amount (column 1). If
                // the amount box is positive but the grid is empty, the list is still created and
                // stays empty.
                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeNotified89AType = new List<ITR4_25MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson>();
                {
                    var withBlock = sprSal89A_Sheet1;
                    for (int Iter89A = 0; Iter89A <= (withBlock.NonEmptyRowCount - 1); Iter89A++)
                    {
                        ITR4_25MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson NOT89A = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson();
                        NOT89A.NOT89ACountrycode = Conversions.ToString(withBlock.Cells[(int)Iter89A, 0].Value);
                        NOT89A.NOT89AAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[(int)Iter89A, 1].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeNotified89AType.Add(NOT89A);
                    }
                }
            }
            // 09-02-23

            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A = (long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text));
            // The exempt-allowance section is created only when its grid has rows. Its total is
            // then taken from txtSalAllow rather than summed from the rows.
            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json();
                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR4_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson>();
                {
                    var withBlock1 = sprSalAllowance_Sheet1;
                    for (int IterAllowance = 0; IterAllowance <= (withBlock1.NonEmptyRowCount - 1); IterAllowance++)
                    {
                        ITR4_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson Allowance = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                        // Column 0 text that begins with Sec is sent as the nature code, taken
                        // from the cell value; the StartsWith test is culture-sensitive and
                        // case-sensitive. Any other text is sent as OTH, with the description from
                        // column 1. Column 2 holds the amount in both cases.
                        if (withBlock1.Cells[(int)IterAllowance, 0].Text.StartsWith("Sec"))
                        {
                            Allowance.SalNatureDesc = Conversions.ToString(withBlock1.Cells[(int)IterAllowance, 0].Value);
                        }
                        else
                        {
                            Allowance.SalNatureDesc = "OTH";
                            Allowance.SalOthNatOfInc = withBlock1.Cells[(int)IterAllowance, 1].Text;
                        }

                        Allowance.SalOthAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[(int)IterAllowance, 2].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(Allowance);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)Math.Round(Conversion.Val(txtSalAllow.Text));
            }

            // Relief, net salary, the deductions and income from salary are taken from their boxes
            // as already computed on the form. This method does not derive them.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.Increliefus89A = (long)Math.Round(Conversion.Val(txtIncreliefus89A.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.NetSalary = (long)Math.Round(Conversion.Val(txtSalNet.Text));
            // DeductionUs16 is the rounded sum of the three deduction boxes; for example, 50000 +
            // 0 + 2500 gives 52500. Each part is also sent separately below.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductionUs16 = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductionUs16ia = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = (long)Math.Round(Conversion.Val(txtSal16iiDed.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = (long)Math.Round(Conversion.Val(txtSal16iiiDed.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeFromSal = (long)Math.Round(Conversion.Val(txtSalIncome.Text));
            // TypeOfHP is assigned when income, interest or rent is non-zero, or when a type is
            // chosen. Negative values count as non-zero, and the | operator evaluates every
            // operand.
            if (!(Conversion.Val(txtHouseIncome.Text) == 0d) | !(Conversion.Val(txtHpInterest.Text) == 0d) | !(Conversion.Val(txtHPRent.Text) == 0d) | Operators.CompareString(cboHPType.Text, "", false) != 0)
            {
                // With no type chosen but some amount present, TypeOfHP is sent as an empty
                // string. With a type chosen, only the first character of its text is sent.
                if (Operators.CompareString(cboHPType.Text, "", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }
            }

            // These property figures are written on every run, so a return with no house property
            // carries zeros for each of them.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.GrossRentReceived = (long)Math.Round(Conversion.Val(txtHPRent.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = (long)Math.Round(Conversion.Val(txtHPMuncipal.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AnnualValue = (long)Math.Round(Conversion.Val(txtHPAnnu.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = (long)Math.Round(Conversion.Val(txtHP30.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.InterestPayable = (long)Math.Round(Conversion.Val(txtHpInterest.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = (long)Math.Round(Conversion.Val(txtHouseIncome.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.IncomeOthSrc = (long)Math.Round(Conversion.Val(txtOtherIncom.Text));
            // Other-source rows are read from sprOS only when it has rows. Column 0 holds the
            // nature code, column 1 a description or country text, and column 2 the amount.
            if (sprOS_Sheet1.NonEmptyRowCount > 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.OthersInc = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson();
                obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype>();
                {
                    var withBlock2 = sprOS_Sheet1;
                    for (int IterSO = 0; IterSO <= (withBlock2.NonEmptyRowCount - 1); IterSO++)
                    {
                        // Each row takes one of three paths, chosen by the code in column 0.
                        // NOT89A gets a one-item country list. Any code other than OTH is sent as
                        // the code itself. OTH is sent with the description from column 1. The VB
                        // object comparison helpers match case-sensitively.
                        ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype Others = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                        // 09-02-23
                        if (Operators.ConditionalCompareObjectEqual(withBlock2.Cells[(int)IterSO, 0].Value, "NOT89A", false))
                        {
                            Others.OthSrcNatureDesc = Conversions.ToString(withBlock2.Cells[(int)IterSO, 0].Value);
                            Others.NOT89A = new List<ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson>();
                            ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson NOT89A = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson();
                            // Column 1 text such as 'AB - Name' yields 'AB', the trimmed part
                            // before the first hyphen. Text without a hyphen is sent as it is.
                            if (withBlock2.Cells[(int)IterSO, 1].Text.Contains("-"))
                            {
                                NOT89A.NOT89ACountrycode = Strings.Trim(withBlock2.Cells[(int)IterSO, 1].Text.Split('-')[0]);
                            }
                            else
                            {
                                NOT89A.NOT89ACountrycode = withBlock2.Cells[(int)IterSO, 1].Text;
                            }

                            // The same column 2 amount is written inside the country entry and
                            // again below as the row's OthSrcOthAmount.
                            NOT89A.NOT89AAmount = (long)Math.Round(Conversion.Val(withBlock2.Cells[(int)IterSO, 2].Value));
                            Others.NOT89A.Add(NOT89A);
                        }
                        else if (Operators.ConditionalCompareObjectNotEqual(withBlock2.Cells[(int)IterSO, 0].Value, "OTH", false))
                        {
                            Others.OthSrcNatureDesc = Conversions.ToString(withBlock2.Cells[(int)IterSO, 0].Value);
                        }
                        else
                        {
                            Others.OthSrcNatureDesc = "OTH";
                            Others.OthSrcOthNatOfInc = withBlock2.Cells[(int)IterSO, 1].Text;
                        }

                        // Every path, NOT89A included, records column 2 as the row amount.
                        Others.OthSrcOthAmount = (long)Math.Round(Conversion.Val(withBlock2.Cells[(int)IterSO, 2].Value));
                        // 09-02-23

                        obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(Others);

                        // Added 15.02.2022

                        if (Operators.ConditionalCompareObjectEqual(withBlock2.Cells[(int)IterSO, 0].Value, "DIV", false))
                        {
                            // A DIV row receives a five-period breakdown read from row 0, columns
                            // 1 to 5, of sprOSAccruDtls. That grid row is fixed and is not tied to
                            // the loop index.
                            Others.DividendInc = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson();
                            Others.DividendInc.DateRange = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon();
                            Others.DividendInc.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
                            Others.DividendInc.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
                            Others.DividendInc.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
                            Others.DividendInc.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
                            Others.DividendInc.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
                        }

                        if (Operators.ConditionalCompareObjectEqual(withBlock2.Cells[(int)IterSO, 0].Value, "NOT89A", false))
                        {
                            // A NOT89A row takes its breakdown from row 1, columns 1 to 5, of the
                            // same accrual grid. These values are cast to int rather than long.
                            Others.NOT89AInc = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson();
                            Others.NOT89AInc.DateRange = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson.DaterangeJSon();
                            Others.NOT89AInc.DateRange.Upto15Of6 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
                            Others.NOT89AInc.DateRange.Upto15Of9 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
                            Others.NOT89AInc.DateRange.Up16Of9To15Of12 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
                            Others.NOT89AInc.DateRange.Up16Of12To15Of3 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
                            Others.NOT89AInc.DateRange.Up16Of3To31Of3 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
                        }
                        // added upto here
                    }
                }
            }

            // 15-02-22
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDed57iia.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.Increliefus89AOS = (int)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            // Both gross totals are copied from their boxes. The method does not check them
            // against the components written above.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.GrossTotIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.GrossTotIncomeIncLTCG112A = (long)Math.Round(Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text));
            // Chapter VI-A amounts are written twice from one grid. This first pass fills the
            // user-entered structure from column 1; the second pass below fills DeductUndChapVIA
            // from column 2.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson();
            // Old/New
            for (int Iter = 0; Iter <= (sprDeduction_Sheet1.NonEmptyRowCount - 1); Iter++)
            {
                // The switch matches the column 0 text exactly and case-sensitively, and skips
                // codes that are not listed. If a code appears in two rows, the later row's amount
                // replaces the earlier one.
                string switchExpr1 = sprDeduction_Sheet1.Cells[(int)Iter, 0].Text;
                switch (switchExpr1)
                {
                    case "80C":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            // Besides its amount, this case copies column 3 into the single
                            // PRANNum field. The 80CCDEmployeeOrSE and 80CCD1B cases do the same,
                            // so whichever of these rows comes last in the grid sets PRANNum, even
                            // when its column 3 is blank.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            // Updated on 09-09-2019
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[(int)Iter, 3].Text;
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            // Also writes column 3 to the shared PRANNum, under the same
                            // last-row-wins order as the 80CCC case.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            // 1-3-23
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[(int)Iter, 3].Text;
                            break;
                        }

                    case "80CCD1B":
                        {
                            // Also writes column 3 to the shared PRANNum, under the same
                            // last-row-wins order.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            // Updated on 09-09-2019
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[(int)Iter, 3].Text;
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80D":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80DD":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }
                    // Updated on 11-2-2020
                    case "80DDB":
                        {
                            // 80DDB also reads column 3, trimmed and converted by
                            // TPITRMod1.get80DDBUserTypeInt, and takes the disease name from
                            // column 4.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[(int)Iter, 3].Text));

                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Conversions.ToString(sprDeduction_Sheet1.Cells[(int)Iter, 4].Value);
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }
                    // Updated on 11.02.2020

                    case "80E":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80EE":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80G":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80GG":
                        {
                            // 80GG also copies the column 3 text into Form10BAAckNum.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            // Updated on 09-09-2019
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = sprDeduction_Sheet1.Cells[(int)Iter, 3].Text;
                            break;
                        }
                    // AY 24-25

                    case "80GGC":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80U":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }
                    // 25-12-2020
                    case "80CCH":
                        {
                            // The 80CCH code is written to AnyOthSec80CCH rather than to a field
                            // named after the section.
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 1].Value));
                            break;
                        }
                }
            }

            // The claimed total comes from txtDeduction and is not summed from the grid.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtDeduction.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = new ITR4_25MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson();
            // Adjusted by 15-02-2022
            for (int Iter = 0; Iter <= (sprDeduction_Sheet1.NonEmptyRowCount - 1); Iter++)
            {
                // This second pass goes over the same rows and codes, now taking the column 2
                // amounts. It copies no PRAN, disease or acknowledgement text.
                string switchExpr2 = sprDeduction_Sheet1.Cells[(int)Iter, 0].Text;
                switch (switchExpr2)
                {
                    case "80C":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80CCD1B":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80D":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80DD":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80DDB":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80E":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80EE":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80G":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80GG":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80GGC":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80U":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }
                    // 25-12-2020
                    case "80CCH":
                        {
                            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[(int)Iter, 2].Value));
                            break;
                        }
                }
            }

            // The allowed total is read from txtTotalDeduction and total income from
            // txtTotalIncome, both as computed elsewhere on the form.
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtTotalDeduction.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.IncomeDeductions.TotalIncome = (long)Math.Round(Conversion.Val(txtTotalIncome.Text));
            // Tax computation figures are copied from boxes already calculated on the form;
            // nothing here recomputes them.
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation = new ITR4_25MainJson.ITRJson.TaxcomputationJson();
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.TotalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text));
            // Added on 02-02-2020
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.Rebate87A = (long)Math.Round(Conversion.Val(txt87A.Text));
            // End added
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.TaxPayableOnRebate = (long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.EducationCess = (long)Math.Round(Conversion.Val(txtEducationCess.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.GrossTaxLiability = (long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text));
            // Section89 is sent only when the relief is non-zero. Val also gives a non-zero value
            // for a negative entry.
            if (Conversion.Val(txtRelief89.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.Section89 = (long)Math.Round(Conversion.Val(txtRelief89.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.NetTaxLiability = (long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text));
            // Interest under 234A, 234B and 234C and the 234F fee are always written, as 0 when
            // blank.
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.IntrstPay = new ITR4_25MainJson.ITRJson.TaxcomputationJson.IntrstpayJson();
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = (long)Math.Round(Conversion.Val(txtInterest234A.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = (long)Math.Round(Conversion.Val(txtInterest234B.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = (long)Math.Round(Conversion.Val(txtInterest234C.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = (long)Math.Round(Conversion.Val(txtInterest234F.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = (long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text));
            // Taxes paid and the balance are copied from their boxes. The total is not recomputed
            // from the four parts.
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid = new ITR4_25MainJson.ITRJson.TaxpaidJson();
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid = new ITR4_25MainJson.ITRJson.TaxpaidJson.TaxespaidJson();
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = (long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid.TDS = (long)Math.Round(Conversion.Val(txtTDSPaid.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid.TCS = (long)Math.Round(Conversion.Val(txtTCSPaid.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)Math.Round(Conversion.Val(txtSATaxPaid.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.TaxPaid.BalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayable.Text));
            // The refund amount is copied as entered. The bank-detail list is created even when
            // the grid has no rows, so the serialized return then carries an empty list.
            obj_ITR_Json_MAIN.ITR.ITR4.Refund = new ITR4_25MainJson.ITRJson.RefundJson();
            obj_ITR_Json_MAIN.ITR.ITR4.Refund.RefundDue = (long)Math.Round(Conversion.Val(txtRefund.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.Refund.BankAccountDtls = new ITR4_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson();
            obj_ITR_Json_MAIN.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR4_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson>();
            {
                var withBlock3 = sprSchBA_Sheet1;
                for (int IterBNA = 0; IterBNA <= (withBlock3.NonEmptyRowCount - 1); IterBNA++)
                {
                    ITR4_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson BankDetail = new ITR4_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson();
                    // The IFSC is trimmed and upper-cased, the bank name and account number are
                    // trimmed, and the account type is taken from the cell value.
                    BankDetail.IFSCCode = Strings.UCase(Strings.Trim(withBlock3.Cells[(int)IterBNA, 0].Text));
                    BankDetail.BankName = Strings.Trim(withBlock3.Cells[(int)IterBNA, 1].Text);
                    BankDetail.BankAccountNo = Strings.Trim(withBlock3.Cells[(int)IterBNA, 2].Text);
                    BankDetail.AccountType = Conversions.ToString(withBlock3.Cells[(int)IterBNA, 3].Value);
                    // UseForRefund is the string 'true' or 'false', not a boolean. It is chosen by
                    // an exact, case-sensitive match of column 4 against Yes.
                    BankDetail.UseForRefund = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock3.Cells[(int)IterBNA, 4].Text, "Yes", false) == 0, "true", "false"));
                    obj_ITR_Json_MAIN.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(BankDetail);
                }
            }

            // Schedule80G is created when either the total or the eligible donation box is
            // positive. Each of its four tables is added only if its own grid has rows.
            if (Conversion.Val(txtTotalDonat80G.Text) > 0d | Conversion.Val(txtTotEligibleDonat80G.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G = new ITR4_25MainJson.ITRJson.Schedule80gJson();
                // table A
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    // Table A rows use the same column layout as tables B to D: 0 name, 1 address,
                    // 2 city, 3 state (encoded), 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9
                    // total and 10 eligible amount.
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent = new ITR4_25MainJson.ITRJson.Schedule80gJson.Don100percentJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    {
                        var withBlock4 = spr80GA_Sheet1;
                        for (int IterGA = 0; IterGA <= (spr80GA_Sheet1.NonEmptyRowCount - 1); IterGA++)
                        {
                            {
                                var withBlock5 = withBlock4;
                                ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson Don100Percent = new ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                                Don100Percent.DoneeWithPanName = withBlock5.Cells[(int)IterGA, 0].Text;
                                Don100Percent.DoneePAN = withBlock5.Cells[(int)IterGA, 5].Text;
                                Don100Percent.ArnNbr = withBlock5.Cells[(int)IterGA, 6].Text;
                                Don100Percent.AddressDetail = new ITR4_25MainJson.ITRJson.AddressdetailJson();
                                Don100Percent.AddressDetail.AddrDetail = withBlock5.Cells[(int)IterGA, 1].Text;
                                Don100Percent.AddressDetail.CityOrTownOrDistrict = withBlock5.Cells[(int)IterGA, 2].Text;
                                Don100Percent.AddressDetail.StateCode = TPITRMod1.EncodeState(withBlock5.Cells[(int)IterGA, 3].Text);
                                Don100Percent.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(withBlock5.Cells[(int)IterGA, 4].Text));
                                Don100Percent.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock5.Cells[(int)IterGA, 7].Value)));
                                Don100Percent.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock5.Cells[(int)IterGA, 8].Value)));
                                Don100Percent.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock5.Cells[(int)IterGA, 9].Value)));
                                Don100Percent.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock5.Cells[(int)IterGA, 10].Value)));
                                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(Don100Percent);
                            }
                        }
                    }

                    // Table A totals come from the A boxes, not from the rows.
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }

                // table B
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    // Table B fills Don50PercentNoApprReqd with the same per-row mapping, and
                    // takes its totals from the B boxes.
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    {
                        var withBlock6 = spr80GB_Sheet1;
                        for (int IterGB = 0; IterGB <= (spr80GB_Sheet1.NonEmptyRowCount - 1); IterGB++)
                        {
                            {
                                var withBlock7 = withBlock6;
                                ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson Don50PercentNoApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                                Don50PercentNoApprReqd.DoneeWithPanName = withBlock7.Cells[(int)IterGB, 0].Text;
                                Don50PercentNoApprReqd.DoneePAN = withBlock7.Cells[(int)IterGB, 5].Text;
                                Don50PercentNoApprReqd.ArnNbr = withBlock7.Cells[(int)IterGB, 6].Text;
                                Don50PercentNoApprReqd.AddressDetail = new ITR4_25MainJson.ITRJson.AddressdetailJson();
                                Don50PercentNoApprReqd.AddressDetail.AddrDetail = withBlock7.Cells[(int)IterGB, 1].Text;
                                Don50PercentNoApprReqd.AddressDetail.CityOrTownOrDistrict = withBlock7.Cells[(int)IterGB, 2].Text;
                                Don50PercentNoApprReqd.AddressDetail.StateCode = TPITRMod1.EncodeState(withBlock7.Cells[(int)IterGB, 3].Text);
                                Don50PercentNoApprReqd.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(withBlock7.Cells[(int)IterGB, 4].Text));
                                Don50PercentNoApprReqd.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock7.Cells[(int)IterGB, 7].Value)));
                                Don50PercentNoApprReqd.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock7.Cells[(int)IterGB, 8].Value)));
                                Don50PercentNoApprReqd.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock7.Cells[(int)IterGB, 9].Value)));
                                Don50PercentNoApprReqd.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock7.Cells[(int)IterGB, 10].Value)));
                                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(Don50PercentNoApprReqd);
                            }
                        }
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }

                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    // Table C fills Don100PercentApprReqd. Its row mapping matches table A, and
                    // its totals come from the C boxes.
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        {
                            var withBlock8 = spr80GC_Sheet1;
                            for (int IterGC = 0; IterGC <= (spr80GC_Sheet1.NonEmptyRowCount - 1); IterGC++)
                            {
                                {
                                    var withBlock9 = withBlock8;
                                    ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson Don100PercentApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                                    Don100PercentApprReqd.DoneeWithPanName = withBlock9.Cells[(int)IterGC, 0].Text;
                                    Don100PercentApprReqd.DoneePAN = withBlock9.Cells[(int)IterGC, 5].Text;
                                    Don100PercentApprReqd.ArnNbr = withBlock9.Cells[(int)IterGC, 6].Text;
                                    Don100PercentApprReqd.AddressDetail = new ITR4_25MainJson.ITRJson.AddressdetailJson();
                                    Don100PercentApprReqd.AddressDetail.AddrDetail = withBlock9.Cells[(int)IterGC, 1].Text;
                                    Don100PercentApprReqd.AddressDetail.CityOrTownOrDistrict = withBlock9.Cells[(int)IterGC, 2].Text;
                                    Don100PercentApprReqd.AddressDetail.StateCode = TPITRMod1.EncodeState(withBlock9.Cells[(int)IterGC, 3].Text);
                                    Don100PercentApprReqd.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(withBlock9.Cells[(int)IterGC, 4].Text));
                                    Don100PercentApprReqd.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock9.Cells[(int)IterGC, 7].Value)));
                                    Don100PercentApprReqd.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock9.Cells[(int)IterGC, 8].Value)));
                                    Don100PercentApprReqd.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock9.Cells[(int)IterGC, 9].Value)));
                                    Don100PercentApprReqd.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock9.Cells[(int)IterGC, 10].Value)));
                                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(Don100PercentApprReqd);
                                }
                            }
                        }
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }

                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    // Table D fills Don50PercentApprReqd the same way, with totals from the D
                    // boxes.
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        {
                            var withBlock10 = spr80GD_Sheet1;
                            for (int IterGD = 0; IterGD <= (spr80GD_Sheet1.NonEmptyRowCount - 1); IterGD++)
                            {
                                {
                                    var withBlock11 = withBlock10;
                                    ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson Don50PercentApprReqd = new ITR4_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                                    Don50PercentApprReqd.DoneeWithPanName = withBlock11.Cells[(int)IterGD, 0].Text;
                                    Don50PercentApprReqd.DoneePAN = withBlock11.Cells[(int)IterGD, 5].Text;
                                    Don50PercentApprReqd.ArnNbr = withBlock11.Cells[(int)IterGD, 6].Text;
                                    Don50PercentApprReqd.AddressDetail = new ITR4_25MainJson.ITRJson.AddressdetailJson();
                                    Don50PercentApprReqd.AddressDetail.AddrDetail = withBlock11.Cells[(int)IterGD, 1].Text;
                                    Don50PercentApprReqd.AddressDetail.CityOrTownOrDistrict = withBlock11.Cells[(int)IterGD, 2].Text;
                                    Don50PercentApprReqd.AddressDetail.StateCode = TPITRMod1.EncodeState(withBlock11.Cells[(int)IterGD, 3].Text);
                                    Don50PercentApprReqd.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(withBlock11.Cells[(int)IterGD, 4].Text));
                                    Don50PercentApprReqd.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock11.Cells[(int)IterGD, 7].Value)));
                                    Don50PercentApprReqd.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock11.Cells[(int)IterGD, 8].Value)));
                                    Don50PercentApprReqd.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock11.Cells[(int)IterGD, 9].Value)));
                                    Don50PercentApprReqd.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock11.Cells[(int)IterGD, 10].Value)));
                                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Don50PercentApprReqd);
                                }
                            }
                        }
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }

                // The overall 80G totals are copied from their boxes.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonat80G.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text));
            }

            // 9(2):For Individual and HUF only and only who doesn't opt New Tax
            if (Operators.CompareString(cboStatus.Text, "Firm", false) != 0 & !blnNewTaxRegime)
            {
                // Schedule80D is created only when the status is not exactly Firm and
                // blnNewTaxRegime is false. An empty status counts as not Firm.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D = new ITR4_25MainJson.ITRJson.Schedule80dJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
                // 18-2-23
                if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    {
                        // Yes maps to Y and No to N. Any other text, including an empty combo,
                        // sends S.
                        var withBlock12 = obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                        withBlock12.SeniorCitizenFlag = "Y";
                    }
                }
                else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                // Self-and-family figures, like the parent figures below, are copied from their
                // boxes and written even when 0.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Conversion.Val(txtSelfAndFamily.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));

                // 18-2-23
                if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    {
                        // Parents use the same mapping, with P sent for any text other than Yes or
                        // No.
                        var withBlock13 = obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth;
                        withBlock13.ParentsSeniorCitizenFlag = "Y";
                    }
                }
                else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Conversion.Val(txtParents.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
                // The eligible deduction amount is copied from txtEligibleAmountOfDedn rather than
                // computed from the figures above.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));
            }

            // Insurance details for self and family are attached when the premium box is positive.
            // Each row gives the insurer (column 0), the policy number (column 1) and the amount
            // (column 2, parsed from display text). TotalPayments repeats the premium box, not the
            // row sum.
            if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamHIDtlsJson();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                // The loop counter is a short, and the bound is the row count minus one, cast to
                // short. With no rows the bound is -1 and the body is skipped.
                for (short Iter1 = 0, loopTo = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); Iter1 <= (int)loopTo; Iter1 += 1)
                {
                    ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson Sch80DInsDtls1a = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    Sch80DInsDtls1a.InsurerName = spr80DHealthIns1a_Sheet1.Cells[Iter1, 0].Text;
                    Sch80DInsDtls1a.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[Iter1, 1].Text;
                    Sch80DInsDtls1a.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[Iter1, 2].Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls1a);
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
            }

            // The same pattern is applied to self-and-family senior-citizen premiums, read from
            // grid 1b.
            if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short Iter1 = 0, loopTo1 = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); Iter1 <= (int)loopTo1; Iter1 += 1)
                {
                    ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson Sch80DInsDtls1b = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    Sch80DInsDtls1b.InsurerName = spr80DHealthIns1b_Sheet1.Cells[Iter1, 0].Text;
                    Sch80DInsDtls1b.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[Iter1, 1].Text;
                    Sch80DInsDtls1b.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[Iter1, 2].Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls1b);
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
            }

            // The same pattern is applied to parents' premiums, read from grid 2a.
            if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsHIDtlsJson();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short Iter1 = 0, loopTo2 = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); Iter1 <= (int)loopTo2; Iter1 += 1)
                {
                    ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson Sch80DInsDtls2a = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    Sch80DInsDtls2a.InsurerName = spr80DHealthIns2a_Sheet1.Cells[Iter1, 0].Text;
                    Sch80DInsDtls2a.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[Iter1, 1].Text;
                    Sch80DInsDtls2a.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[Iter1, 2].Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls2a);
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
            }

            // The same pattern is applied to senior-citizen parents' premiums, read from grid 2b.
            if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsSrCtznHIDtlsJson();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short Iter1 = 0, loopTo3 = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); Iter1 <= (int)loopTo3; Iter1 += 1)
                {
                    ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson Sch80DInsDtls2b = new ITR4_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    Sch80DInsDtls2b.InsurerName = spr80DHealthIns2b_Sheet1.Cells[Iter1, 0].Text;
                    Sch80DInsDtls2b.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[Iter1, 1].Text;
                    Sch80DInsDtls2b.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[Iter1, 2].Text));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls2b);
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
            }

            // 10:For Individual and HUF only
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                // The 80DD schedule is created when its grid has rows. Its columns map to nature
                // (0), amount (1), dependent type (2), dependent PAN (3), Aadhaar (4), disability
                // type (5), Form 10-IA acknowledgement (6) and UDID (7). The Aadhaar,
                // acknowledgement and UDID values go through TPITRMod1.TrimSpaces.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD = new ITR4_25MainJson.ITRJson.Schedule80DDJson();
                for (int Iter80DD = 0; Iter80DD <= (spr80DD_Sheet1.NonEmptyRowCount - 1); Iter80DD++)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[(int)Iter80DD, 0].Value);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[(int)Iter80DD, 1].Value)));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[(int)Iter80DD, 2].Value);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[(int)Iter80DD, 3].Text;
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.DependentAadhaar = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[(int)Iter80DD, 4].Text);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[(int)Iter80DD, 5].Value);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.Form10IAAckNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[(int)Iter80DD, 6].Text);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80DD.UDIDNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[(int)Iter80DD, 7].Text);
                }
            }

            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                // 80U columns map to nature (0), type (1), amount (2), Form 10-IA acknowledgement
                // (3) and UDID (4). The last two are taken as displayed.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U = new ITR4_25MainJson.ITRJson.Schedule80UJson();
                for (int Iter80U = 0; Iter80U <= (spr80U_Sheet1.NonEmptyRowCount - 1); Iter80U++)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[(int)Iter80U, 0].Value);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[(int)Iter80U, 1].Value);
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[(int)Iter80U, 2].Value)));
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[(int)Iter80U, 3].Text;
                    obj_ITR_Json_MAIN.ITR.ITR4.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[(int)Iter80U, 4].Text;
                }
            }

            // Schedule80GGC is created on every run. Its details and totals are filled in only
            // when the grid has rows.
            obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC = new ITR4_25MainJson.ITRJson.Schedule80GGCJson();
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails = new List<ITR4_25MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                {
                    var withBlock14 = spr80GGC_Sheet1;
                    for (int Iter80GG = 0; Iter80GG <= (spr80GGC_Sheet1.NonEmptyRowCount - 1); Iter80GG++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson Schedule80GGC80 = new ITR4_25MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson();
                        // The donation date is written only if column 0 parses. Amounts in columns
                        // 1 to 4 are parsed from display text, and the reference and IFSC in
                        // columns 5 and 6 are copied as shown.
                        if (Information.IsDate(withBlock14.Cells[(int)Iter80GG, 0].Text))
                        {
                            Schedule80GGC80.DonationDate = Strings.Format(Conversions.ToDate(withBlock14.Cells[(int)Iter80GG, 0].Text), "yyyy-MM-dd");
                        }

                        Schedule80GGC80.DonationAmtCash = (long)Math.Round(Conversion.Val(withBlock14.Cells[(int)Iter80GG, 1].Text));
                        Schedule80GGC80.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(withBlock14.Cells[(int)Iter80GG, 2].Text));
                        Schedule80GGC80.DonationAmt = (long)Math.Round(Conversion.Val(withBlock14.Cells[(int)Iter80GG, 3].Text));
                        Schedule80GGC80.EligibleDonationAmt = (long)Math.Round(Conversion.Val(withBlock14.Cells[(int)Iter80GG, 4].Text));
                        Schedule80GGC80.TransactionRefNum = withBlock14.Cells[(int)Iter80GG, 5].Text;
                        Schedule80GGC80.IFSCCode = withBlock14.Cells[(int)Iter80GG, 6].Text;
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails.Add(Schedule80GGC80);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }

            // The loan-interest schedules that follow each appear only when their total box is
            // positive. They share one column layout: lender type (0), bank name (1), account (2),
            // loan date (3, only if it parses), loan amount (4), outstanding (5) and interest (6).
            if (Conversion.Val(txtTot80E.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80E = new ITR4_25MainJson.ITRJson.Schedule80EJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80E.Schedule80EDtls = new List<ITR4_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                {
                    var withBlock15 = sprInt80E_Sheet1;
                    for (int Iter80E = 0; Iter80E <= (withBlock15.NonEmptyRowCount - 1); Iter80E++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson Sch80E = new ITR4_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                        Sch80E.LoanTknFrom = Conversions.ToString(withBlock15.Cells[(int)Iter80E, 0].Value);
                        Sch80E.BankOrInstnName = Strings.Trim(withBlock15.Cells[(int)Iter80E, 1].Text);
                        Sch80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(withBlock15.Cells[(int)Iter80E, 2].Text);
                        if (Information.IsDate(withBlock15.Cells[(int)Iter80E, 3].Text))
                        {
                            Sch80E.DateofLoan = Strings.Format(Conversions.ToDate(withBlock15.Cells[(int)Iter80E, 3].Text), "yyyy-MM-dd");
                        }

                        Sch80E.TotalLoanAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock15.Cells[(int)Iter80E, 4].Value)));
                        Sch80E.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock15.Cells[(int)Iter80E, 5].Value)));
                        Sch80E.Interest80E = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock15.Cells[(int)Iter80E, 6].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80E.Schedule80EDtls.Add(Sch80E);
                    }
                }

                // The schedule total repeats txtTot80E rather than summing the interest column.
                // The 80EE, 80EEA, 80EEB and house-loan schedules do the same with their own
                // boxes.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80E.TotalInterest80E = (long)Math.Round(Conversion.Val(txtTot80E.Text));
            }

            if (Conversion.Val(txtTot80EE.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EE = new ITR4_25MainJson.ITRJson.Schedule80EEJson();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EE.Schedule80EEDtls = new List<ITR4_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                {
                    var withBlock16 = sprInt80EE_Sheet1;
                    for (int Iter80EE = 0; Iter80EE <= (withBlock16.NonEmptyRowCount - 1); Iter80EE++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson Sch80EE = new ITR4_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                        Sch80EE.LoanTknFrom = Conversions.ToString(withBlock16.Cells[(int)Iter80EE, 0].Value);
                        Sch80EE.BankOrInstnName = Strings.Trim(withBlock16.Cells[(int)Iter80EE, 1].Text);
                        Sch80EE.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(withBlock16.Cells[(int)Iter80EE, 2].Text);
                        if (Information.IsDate(withBlock16.Cells[(int)Iter80EE, 3].Text))
                        {
                            Sch80EE.DateofLoan = Strings.Format(Conversions.ToDate(withBlock16.Cells[(int)Iter80EE, 3].Text), "yyyy-MM-dd");
                        }

                        Sch80EE.TotalLoanAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock16.Cells[(int)Iter80EE, 4].Value)));
                        Sch80EE.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock16.Cells[(int)Iter80EE, 5].Value)));
                        Sch80EE.Interest80EE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock16.Cells[(int)Iter80EE, 6].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EE.Schedule80EEDtls.Add(Sch80EE);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EE.TotalInterest80EE = (long)Math.Round(Conversion.Val(txtTot80EE.Text));
            }

            if (Conversion.Val(txtTot80EEA.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEA = new ITR4_25MainJson.ITRJson.Schedule80EEAJSon();
                // 80EEA also carries the property stamp-duty value from its own box, written
                // before the rows.
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEA.Schedule80EEADtls = new List<ITR4_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                {
                    var withBlock17 = sprInt80EEA_Sheet1;
                    for (int Iter80EEA = 0; Iter80EEA <= (withBlock17.NonEmptyRowCount - 1); Iter80EEA++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson Sch80EEA = new ITR4_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                        Sch80EEA.LoanTknFrom = Conversions.ToString(withBlock17.Cells[(int)Iter80EEA, 0].Value);
                        Sch80EEA.BankOrInstnName = Strings.Trim(withBlock17.Cells[(int)Iter80EEA, 1].Text);
                        Sch80EEA.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(withBlock17.Cells[(int)Iter80EEA, 2].Text);
                        if (Information.IsDate(withBlock17.Cells[(int)Iter80EEA, 3].Text))
                        {
                            Sch80EEA.DateofLoan = Strings.Format(Conversions.ToDate(withBlock17.Cells[(int)Iter80EEA, 3].Text), "yyyy-MM-dd");
                        }

                        Sch80EEA.TotalLoanAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock17.Cells[(int)Iter80EEA, 4].Value)));
                        Sch80EEA.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock17.Cells[(int)Iter80EEA, 5].Value)));
                        Sch80EEA.Interest80EEA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock17.Cells[(int)Iter80EEA, 6].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEA.Schedule80EEADtls.Add(Sch80EEA);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
            }

            if (Conversion.Val(txtTot80EEB.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEB = new ITR4_25MainJson.ITRJson.Schedule80EEBJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEB.Schedule80EEBDtls = new List<ITR4_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                {
                    var withBlock18 = sprInt80EEB_Sheet1;
                    for (int Iter80EEB = 0; Iter80EEB <= (withBlock18.NonEmptyRowCount - 1); Iter80EEB++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson Sch80EEB = new ITR4_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                        Sch80EEB.LoanTknFrom = Conversions.ToString(withBlock18.Cells[(int)Iter80EEB, 0].Value);
                        Sch80EEB.BankOrInstnName = Strings.Trim(withBlock18.Cells[(int)Iter80EEB, 1].Text);
                        Sch80EEB.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(withBlock18.Cells[(int)Iter80EEB, 2].Text);
                        if (Information.IsDate(withBlock18.Cells[(int)Iter80EEB, 3].Text))
                        {
                            Sch80EEB.DateofLoan = Strings.Format(Conversions.ToDate(withBlock18.Cells[(int)Iter80EEB, 3].Text), "yyyy-MM-dd");
                        }

                        Sch80EEB.TotalLoanAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock18.Cells[(int)Iter80EEB, 4].Value)));
                        Sch80EEB.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock18.Cells[(int)Iter80EEB, 5].Value)));
                        Sch80EEB.Interest80EEB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock18.Cells[(int)Iter80EEB, 6].Value)));
                        // 80EEB adds the vehicle registration number from column 7, trimmed.
                        Sch80EEB.VehicleRegNo = Strings.Trim(withBlock18.Cells[(int)Iter80EEB, 7].Text);
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEB.Schedule80EEBDtls.Add(Sch80EEB);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
            }

            // 80C details are sent when the total is positive. Each row gives the amount (column
            // 0) and the identification number (column 1, trimmed).
            if (Conversion.Val(txtTot80C.Text) > 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80C = new ITR4_25MainJson.ITRJson.Schedule80CJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80C.Schedule80CDtls = new List<ITR4_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                {
                    var withBlock19 = spr80CDetails_Sheet1;
                    for (int Iter80C = 0; Iter80C <= (withBlock19.NonEmptyRowCount - 1); Iter80C++)
                    {
                        ITR4_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson Sch80C = new ITR4_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                        Sch80C.Amount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock19.Cells[(int)Iter80C, 0].Value)));
                        Sch80C.IdentificationNo = Strings.Trim(withBlock19.Cells[(int)Iter80C, 1].Text);
                        obj_ITR_Json_MAIN.ITR.ITR4.Schedule80C.Schedule80CDtls.Add(Sch80C);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.Schedule80C.TotalAmt = (long)Math.Round(Conversion.Val(txtTot80C.Text));
            }

            if (Conversion.Val(txttotHPInt.Text) > 0d)
            {
                // Interest on the house-property loan uses the same loan-row layout, gated by
                // txttotHPInt.
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleUs24B = new ITR4_25MainJson.ITRJson.ScheduleUs24BJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleUs24B.ScheduleUs24BDtls = new List<ITR4_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
                {
                    var withBlock20 = sprHPInterest_Sheet1;
                    for (int Iter24B = 0; Iter24B <= (withBlock20.NonEmptyRowCount - 1); Iter24B++)
                    {
                        ITR4_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson Sch24B = new ITR4_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
                        Sch24B.LoanTknFrom = Conversions.ToString(withBlock20.Cells[(int)Iter24B, 0].Value);
                        Sch24B.BankOrInstnName = Strings.Trim(withBlock20.Cells[(int)Iter24B, 1].Text);
                        Sch24B.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(withBlock20.Cells[(int)Iter24B, 2].Text);
                        if (Information.IsDate(withBlock20.Cells[(int)Iter24B, 3].Text))
                        {
                            Sch24B.DateofLoan = Strings.Format(Conversions.ToDate(withBlock20.Cells[(int)Iter24B, 3].Text), "yyyy-MM-dd");
                        }

                        Sch24B.TotalLoanAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock20.Cells[(int)Iter24B, 4].Value)));
                        Sch24B.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock20.Cells[(int)Iter24B, 5].Value)));
                        Sch24B.InterestUs24B = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock20.Cells[(int)Iter24B, 6].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.ScheduleUs24B.ScheduleUs24BDtls.Add(Sch24B);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleUs24B.TotalInterestUs24B = (long)Math.Round(Conversion.Val(txttotHPInt.Text));
            }

            // Only for Individual and HUF
            if (!blnNewTaxRegime && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
            {
                // The HRA schedule is built when blnNewTaxRegime is false and row 0, column 1 of
                // the calculation grid is not empty. Values sit in column 1 of rows 0 to 8, one
                // row per field, in the order assigned below. Moving a row in the grid changes
                // which field it fills.
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A = new ITR4_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[1, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[3, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.BasicSalary = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[4, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.DearnessAllwnc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[5, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[6, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[7, 1].Value)));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleEA10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[8, 1].Value)));
            }

            if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.TaxExmpIntIncDtls = new ITR4_25MainJson.ITRJson.TaxexmpintincdtlsJson();
                obj_ITR_Json_MAIN.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = new ITR4_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson();
                obj_ITR_Json_MAIN.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = new List<ITR4_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson>();
                {
                    var withBlock21 = sprExemptIncome_Sheet1;
                    for (int IterExempt = 0; IterExempt <= (withBlock21.NonEmptyRowCount - 1); IterExempt++)
                    {
                        ITR4_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson IncExempt = new ITR4_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson();
                        // Column 0 text that starts with Sec, or equals Agriculture Income
                        // exactly, is sent as the nature code from the cell value. Other text
                        // becomes OTH, with column 1 as the description. The amount comes from
                        // column 2, and the total from txtExemptOth.
                        if (withBlock21.Cells[(int)IterExempt, 0].Text.StartsWith("Sec") | Operators.CompareString(withBlock21.Cells[(int)IterExempt, 0].Text, "Agriculture Income", false) == 0)
                        {
                            IncExempt.NatureDesc = Conversions.ToString(withBlock21.Cells[(int)IterExempt, 0].Value);
                        }
                        else
                        {
                            IncExempt.NatureDesc = "OTH";
                            IncExempt.OthNatOfInc = withBlock21.Cells[(int)IterExempt, 1].Text;
                        }

                        IncExempt.OthAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock21.Cells[(int)IterExempt, 2].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(IncExempt);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = (long)Math.Round(Conversion.Val(txtExemptOth.Text));
            }

            // 15-2-22
            if (Conversion.Val(txtCGSale.Text) > 0d | Conversion.Val(txtCGCost.Text) > 0d)
            {
                // The 112A block is created when the sale consideration or the cost is positive.
                // The gain is copied from txtLTCG112A, not computed from the two.
                obj_ITR_Json_MAIN.ITR.ITR4.LTCG112A = new ITR4_25MainJson.ITRJson.LTCG112AJson();
                obj_ITR_Json_MAIN.ITR.ITR4.LTCG112A.TotSaleCnsdrn = (long)Math.Round(Conversion.Val(txtCGSale.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.LTCG112A.TotCstAcqisn = (long)Math.Round(Conversion.Val(txtCGCost.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.LTCG112A.LongCap112A = (long)Math.Round(Conversion.Val(txtLTCG112A.Text));
            }
            // end adjusted

            obj_ITR_Json_MAIN.ITR.ITR4.Verification = new ITR4_25MainJson.ITRJson.VerificationJson();
            // The declaration name, father's name and PAN are trimmed copies of their boxes.
            obj_ITR_Json_MAIN.ITR.ITR4.Verification.Declaration = new ITR4_25MainJson.ITRJson.VerificationJson.DeclarationJson();
            obj_ITR_Json_MAIN.ITR.ITR4.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            obj_ITR_Json_MAIN.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
            // Capacity is the text before the first hyphen, without trimming. Text without a
            // hyphen sends an empty string.
            if (cboCapacity.Text.Contains("-"))
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Verification.Capacity = cboCapacity.Text.Split('-')[0];
            }
            else
            {
                obj_ITR_Json_MAIN.ITR.ITR4.Verification.Capacity = "";
            }
            // AY23-24
            obj_ITR_Json_MAIN.ITR.ITR4.Verification.Place = txtFormPlace.Text.Trim();
            // The preparer block exists only when the ID box is not empty; the test uses untrimmed
            // text. The ID itself is sent untrimmed and the name trimmed.
            if (Operators.CompareString(txtTRPIDNo.Text, "", false) != 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.TaxReturnPreparer = new ITR4_25MainJson.ITRJson.TaxReturnPreparerJson();
                obj_ITR_Json_MAIN.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text;
                obj_ITR_Json_MAIN.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Strings.Trim(txtNameOfTRP.Text);
                obj_ITR_Json_MAIN.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = (long)Math.Round(Conversion.Val(txtTRPAmount.Text));
            }

            // ScheduleBP is always created. Its presumptive sections for 44AD, 44ADA and 44AE are
            // written on every run.
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP = new ITR4_25MainJson.ITRJson.SchedulebpJson();
            // Only for Nature of Business other than Speculation, Speculation and Speculation Loss
            {
                var withBlock22 = sprNatureOfBusiness_Sheet1;
                // TempData holds each cleaned name or description between the read and the
                // assignment, and is reused for every row.
                string TempData = "";
                // Nature of business u/s 44AD For Individual,HUF
                if (withBlock22.NonEmptyRowCount > 0 & Conversion.Val(txtTotal44AD.Text) > 0d)
                {
                    // The 44AD nature list is built when the business grid has rows and the 44AD
                    // total is positive. If no row is tagged 44AD, the list is created empty.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44AD = new List<ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adJson>();
                    for (int Iter44ad = 0; Iter44ad <= (withBlock22.NonEmptyRowCount - 1); Iter44ad++)
                    {
                        // Column 3 tags the section, and the exact comparison keeps 44ADA and 44AE
                        // rows out of this list. Column 0 is the code, column 1 the name and
                        // column 2 the description.
                        if (Operators.CompareString(withBlock22.Cells[(int)Iter44ad, 3].Text, "44AD", false) == 0)
                        {
                            ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adJson NatureAD = new ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adJson();
                            // Strings.Replace with start 1 and count -1 removes every en dash from
                            // the name. Ordinary hyphens are kept.
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44ad, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureAD.NameOfBusiness = TempData;
                            NatureAD.CodeAD = withBlock22.Cells[(int)Iter44ad, 0].Text;
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44ad, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureAD.Description = TempData;
                            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(NatureAD);
                        }
                    }
                }

                // The 44AD figures are written whether or not any nature rows were sent.
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = new ITR4_25MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson();
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOver = (long)Math.Round(Conversion.Val(txtGTO44AD.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = (long)Math.Round(Conversion.Val(txtGTOaccount.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOverInCash = (long)Math.Round(Conversion.Val(txtGTOCash.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = (long)Math.Round(Conversion.Val(txtGTOother.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = (long)Math.Round(Conversion.Val(txtGTO6Per.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = (long)Math.Round(Conversion.Val(txtGTO8Per.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = (long)Math.Round(Conversion.Val(txtTotal44AD.Text));
                // Nature of business u/s 44ADA For Individual,HUF
                if (withBlock22.NonEmptyRowCount > 0 & Conversion.Val(txtGTO44ADA.Text) > 0d)
                {
                    // 44ADA rows are gated by txtGTO44ADA, the gross receipts box, rather than by
                    // the 44ADA income total.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44ADA = new List<ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson>();
                    for (int Iter44ada = 0; Iter44ada <= (withBlock22.NonEmptyRowCount - 1); Iter44ada++)
                    {
                        if (Operators.CompareString(withBlock22.Cells[(int)Iter44ada, 3].Text, "44ADA", false) == 0)
                        {
                            ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson NatureADA = new ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson();
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44ada, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureADA.NameOfBusiness = TempData;
                            NatureADA.CodeADA = withBlock22.Cells[(int)Iter44ada, 0].Text;
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44ada, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureADA.Description = TempData;
                            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(NatureADA);
                        }
                    }
                }

                // The 44ADA figures are written on every run.
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = new ITR4_25MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson();
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = (long)Math.Round(Conversion.Val(txtGTO44ADA.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverBank44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADAaccount.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADACash.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADAOther.Text));
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = (long)Math.Round(Conversion.Val(txt44ADA.Text));
                // Nature of business u/s 44AE For Individual,HUF
                if (withBlock22.NonEmptyRowCount > 0 & Conversion.Val(txtPIncFrmHVehicles.Text) > 0d)
                {
                    // 44AE nature rows are gated by the vehicle income box.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44AE = new List<ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson>();
                    for (int Iter44AE = 0; Iter44AE <= (withBlock22.NonEmptyRowCount - 1); Iter44AE++)
                    {
                        if (Operators.CompareString(withBlock22.Cells[(int)Iter44AE, 3].Text, "44AE", false) == 0)
                        {
                            ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson NatureAE = new ITR4_25MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson();
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44AE, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureAE.NameOfBusiness = TempData;
                            NatureAE.CodeAE = withBlock22.Cells[(int)Iter44AE, 0].Text;
                            TempData = Strings.Replace(withBlock22.Cells[(int)Iter44AE, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                            NatureAE.Description = TempData;
                            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(NatureAE);
                        }
                    }
                }
            }

            {
                // Goods-carriage rows give the registration (column 0), the owned/leased/hired
                // flag (1), tonnage (2), holding period (3) and presumptive income (4).
                var withBlock23 = spr44AE_Sheet1;
                if (withBlock23.NonEmptyRowCount > 0)
                {
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = new List<ITR4_25MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson>();
                    for (int Iter44AE2 = 0; Iter44AE2 <= (spr44AE_Sheet1.NonEmptyRowCount - 1); Iter44AE2++)
                    {
                        {
                            var withBlock24 = withBlock23;
                            ITR4_25MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson GoodsDetails = new ITR4_25MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson();
                            GoodsDetails.RegNumberGoodsCarriage = withBlock24.Cells[(int)Iter44AE2, 0].Text;
                            GoodsDetails.OwnedLeasedHiredFlag = Conversions.ToString(withBlock24.Cells[(int)Iter44AE2, 1].Value);
                            GoodsDetails.TonnageCapacity = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock24.Cells[(int)Iter44AE2, 2].Value)));
                            GoodsDetails.HoldingPeriod = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock24.Cells[(int)Iter44AE2, 3].Value)));
                            GoodsDetails.PresumptiveIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock24.Cells[(int)Iter44AE2, 4].Value)));
                            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(GoodsDetails);
                        }
                    }
                }
            }

            // The 44AE totals are always written.
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = new ITR4_25MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson();
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = (long)Math.Round(Conversion.Val(txtPIncFrmHVehicles.Text));
            // Only for Firm
            if (Operators.CompareString(cboStatus.Text, "Firm", false) == 0)
            {
                // SalInterestByFirm is assigned only when the status is exactly Firm.
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = (long)Math.Round(Conversion.Val(txtSalaryInterestPaid.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = (long)Math.Round(Conversion.Val(txtTotal44AE.Text));
            // IncChargeableUnderBus takes txtTotalBP as computed on the form.
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = (long)Math.Round(Conversion.Val(txtTotalBP.Text));
            {
                var withBlock25 = sprGST_Sheet1;
                if (withBlock25.NonEmptyRowCount > 0)
                {
                    // Each GST row gives the GSTIN (column 0) and the turnover (column 1). The
                    // total is copied from txtGSTTot.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = new List<ITR4_25MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson>();
                    for (int IterGST = 0; IterGST <= (withBlock25.NonEmptyRowCount - 1); IterGST++)
                    {
                        ITR4_25MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson GSTTab = new ITR4_25MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson();
                        GSTTab.GSTINNo = withBlock25.Cells[(int)IterGST, 0].Text;
                        GSTTab.AmtTurnGrossRcptGSTIN = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock25.Cells[(int)IterGST, 1].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(GSTTab);
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = (long)Math.Round(Conversion.Val(txtGSTTot.Text));
                }
            }

            // Some financial particulars are written only when non-zero: capital, secured and
            // unsecured loans, advances, other liabilities, fixed assets, bank balance, loans and
            // advances, and other assets. Sundry creditors, inventories, debtors, cash and both
            // totals are always written, as 0 when blank.
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = new ITR4_25MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson();
            // Capital outstanding
            if (Conversion.Val(txtFinPartner.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = (long)Math.Round(Conversion.Val(txtFinPartner.Text));
            }

            if (Conversion.Val(txtFinSecured.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = (long)Math.Round(Conversion.Val(txtFinSecured.Text));
            }

            if (Conversion.Val(txtFinUnsecured.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = (long)Math.Round(Conversion.Val(txtFinUnsecured.Text));
            }

            if (Conversion.Val(txtFinAdvance.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = (long)Math.Round(Conversion.Val(txtFinAdvance.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = (long)Math.Round(Conversion.Val(txtFinSundryCre.Text));
            if (Conversion.Val(txtFinLia.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = (long)Math.Round(Conversion.Val(txtFinLia.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = (long)Math.Round(Conversion.Val(txtFinTotCapi.Text));
            // Asset
            if (Conversion.Val(txtFinFixed.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = (long)Math.Round(Conversion.Val(txtFinFixed.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = (long)Math.Round(Conversion.Val(txtFinInventory.Text));
            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = (long)Math.Round(Conversion.Val(txtFinDebtors.Text));
            if (Conversion.Val(txtFinBankBalance.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = (long)Math.Round(Conversion.Val(txtFinBankBalance.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = (long)Math.Round(Conversion.Val(txtFinCash.Text));
            if (Conversion.Val(txtFinLoans.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = (long)Math.Round(Conversion.Val(txtFinLoans.Text));
            }

            if (Conversion.Val(txtFinOtherAsset.Text) != 0d)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = (long)Math.Round(Conversion.Val(txtFinOtherAsset.Text));
            }

            obj_ITR_Json_MAIN.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = (long)Math.Round(Conversion.Val(txtFinTotAsset.Text));
            // Tax payment rows are added when the grid has rows. Each row gives the type (column
            // 0), BSR code (1), deposit date (2, only if it parses), challan serial (3) and amount
            // (4).
            if (sprTaxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleIT = new ITR4_25MainJson.ITRJson.ScheduleitJson();
                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleIT.TaxPayment = new List<ITR4_25MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon>();
                {
                    var withBlock26 = sprTaxPayment_Sheet1;
                    for (int ItTaxPayement = 0; ItTaxPayement <= (withBlock26.NonEmptyRowCount - 1); ItTaxPayement++)
                    {
                        ITR4_25MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon TaxPaymentG = new ITR4_25MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon();
                        // PaymentType is copied only when blnSaveReturn is set. The saved return
                        // keeps the payment type, while the other mode leaves it unassigned.
                        if (blnSaveReturn)
                        {
                            TaxPaymentG.PaymentType = withBlock26.Cells[(int)ItTaxPayement, 0].Text;
                        }

                        TaxPaymentG.BSRCode = withBlock26.Cells[(int)ItTaxPayement, 1].Text;
                        if (Information.IsDate(withBlock26.Cells[(int)ItTaxPayement, 2].Text))
                        {
                            TaxPaymentG.DateDep = Strings.Format(Conversions.ToDate(withBlock26.Cells[(int)ItTaxPayement, 2].Text), "yyyy-MM-dd");
                        }

                        // An empty serial becomes 0. Any other text must be a whole number for
                        // Conversions.ToLong, or the method throws before any file is written.
                        TaxPaymentG.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf(Operators.CompareString(withBlock26.Cells[(int)ItTaxPayement, 3].Text, "", false) == 0, 0, withBlock26.Cells[(int)ItTaxPayement, 3].Text));
                        TaxPaymentG.Amt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock26.Cells[(int)ItTaxPayement, 4].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.ScheduleIT.TaxPayment.Add(TaxPaymentG);
                    }
                }

                obj_ITR_Json_MAIN.ITR.ITR4.ScheduleIT.TotalTaxPayments = (long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text));
            }

            {
                var withBlock27 = sprTCS_Sheet1;
                if (withBlock27.NonEmptyRowCount > 0)
                {
                    // TCS rows give the collector TAN (column 0), name (1), amount from 26AS (2),
                    // total (3) and amount claimed this year (4). The total is copied from
                    // txtTCSTotAmtClaimed.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTCS = new ITR4_25MainJson.ITRJson.ScheduletcsJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTCS.TCS = new List<ITR4_25MainJson.ITRJson.ScheduletcsJson.TCSJson>();
                    for (int ItrTCS = 0; ItrTCS <= (sprTCS_Sheet1.NonEmptyRowCount - 1); ItrTCS++)
                    {
                        ITR4_25MainJson.ITRJson.ScheduletcsJson.TCSJson TCSDtls = new ITR4_25MainJson.ITRJson.ScheduletcsJson.TCSJson();
                        TCSDtls.EmployerOrDeductorOrCollectDetl = new ITR4_25MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                        TCSDtls.EmployerOrDeductorOrCollectDetl.TAN = withBlock27.Cells[(int)ItrTCS, 0].Text;
                        TCSDtls.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = withBlock27.Cells[(int)ItrTCS, 1].Text;
                        TCSDtls.Amtfrom26AS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock27.Cells[(int)ItrTCS, 2].Value)));
                        TCSDtls.TotalTCS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock27.Cells[(int)ItrTCS, 3].Value)));
                        TCSDtls.AmtTCSClaimedThisYear = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock27.Cells[(int)ItrTCS, 4].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTCS.TCS.Add(TCSDtls);
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTCSTotAmtClaimed.Text));
                }
            }

            {
                var withBlock28 = sprTDSOnSalary_Sheet1;
                if (withBlock28.NonEmptyRowCount > 0)
                {
                    // Salary TDS rows give the employer TAN (column 0), name (1), income
                    // chargeable (2) and tax deducted (3).
                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonSalaries = new ITR4_25MainJson.ITRJson.TdsonsalariesJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonSalaries.TDSonSalary = new List<ITR4_25MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson>();
                    for (int ItrTDSSal = 0; ItrTDSSal <= (sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1); ItrTDSSal++)
                    {
                        ITR4_25MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson TDSSalDtls = new ITR4_25MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson();
                        TDSSalDtls.EmployerOrDeductorOrCollectDetl = new ITR4_25MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                        TDSSalDtls.EmployerOrDeductorOrCollectDetl.TAN = withBlock28.Cells[(int)ItrTDSSal, 0].Text;
                        TDSSalDtls.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = withBlock28.Cells[(int)ItrTDSSal, 1].Text;
                        TDSSalDtls.IncChrgSal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock28.Cells[(int)ItrTDSSal, 2].Value)));
                        TDSSalDtls.TotalTDSSal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock28.Cells[(int)ItrTDSSal, 3].Value)));
                        obj_ITR_Json_MAIN.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(TDSSalDtls);
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = (long)Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text));
                }
            }

            {
                var withBlock29 = sprTDSOnOthThanSal_Sheet1;
                if (withBlock29.NonEmptyRowCount > 0)
                {
                    // Non-salary TDS rows read the TAN from column 0 and the remaining fields from
                    // columns 3 to 8.
                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonOthThanSals = new ITR4_25MainJson.ITRJson.TdsonoththansalsJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = new List<ITR4_25MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson>();
                    for (int ItrTDSOth = 0; ItrTDSOth <= (sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1); ItrTDSOth++)
                    {
                        ITR4_25MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson TDSOtherDtls = new ITR4_25MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson();
                        TDSOtherDtls.TANOfDeductor = withBlock29.Cells[(int)ItrTDSOth, 0].Text;
                        // The deduction year (column 1) and brought-forward amount (column 2) are
                        // sent only when that amount is non-zero.
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 2].Value)) != 0d)
                        {
                            TDSOtherDtls.DeductedYr = Conversions.ToString(withBlock29.Cells[(int)ItrTDSOth, 1].Value);
                            TDSOtherDtls.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 2].Value)));
                        }

                        TDSOtherDtls.TDSDeducted = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 3].Value)));
                        TDSOtherDtls.TDSClaimed = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 4].Value)));
                        TDSOtherDtls.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 5].Value)));
                        TDSOtherDtls.HeadOfIncome = Conversions.ToString(withBlock29.Cells[(int)ItrTDSOth, 6].Value);
                        TDSOtherDtls.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock29.Cells[(int)ItrTDSOth, 7].Value)));
                        TDSOtherDtls.TDSSection = Conversions.ToString(withBlock29.Cells[(int)ItrTDSOth, 8].Value);
                        obj_ITR_Json_MAIN.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(TDSOtherDtls);
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text));
                }
            }

            {
                var withBlock30 = sprTDS26QC_Sheet1;
                if (withBlock30.NonEmptyRowCount > 0)
                {
                    // The tenant TDS schedule adds the Aadhaar in column 1, so every later column
                    // sits one place to the right of the non-salary layout.
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTDS3Dtls = new ITR4_25MainJson.ITRJson.Scheduletds3dtlsJson();
                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = new List<ITR4_25MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson>();
                    for (int ItrTDSOth = 0; ItrTDSOth <= (sprTDS26QC_Sheet1.NonEmptyRowCount - 1); ItrTDSOth++)
                    {
                        ITR4_25MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson TDS3DtlsJson = new ITR4_25MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson();
                        TDS3DtlsJson.PANofTenant = withBlock30.Cells[(int)ItrTDSOth, 0].Text;
                        // 21-02-23
                        if (Operators.CompareString(withBlock30.Cells[(int)ItrTDSOth, 1].Text, "", false) != 0)
                        {
                            // The Aadhaar passes through TPITRMod1.TrimSpaces and is sent only
                            // when the cell text is not empty.
                            TDS3DtlsJson.AadhaarofTenant = TPITRMod1.TrimSpaces(withBlock30.Cells[(int)ItrTDSOth, 1].Text);
                        }

                        // The year and brought-forward amount, in columns 2 and 3, appear only
                        // when that amount is non-zero.
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 3].Value)) != 0d)
                        {
                            TDS3DtlsJson.DeductedYr = Conversions.ToString(withBlock30.Cells[(int)ItrTDSOth, 2].Value);
                            TDS3DtlsJson.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 3].Value)));
                        }

                        TDS3DtlsJson.TDSDeducted = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 4].Value)));
                        TDS3DtlsJson.TDSClaimed = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 5].Value)));
                        TDS3DtlsJson.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 6].Value)));
                        TDS3DtlsJson.HeadOfIncome = Conversions.ToString(withBlock30.Cells[(int)ItrTDSOth, 7].Value);
                        TDS3DtlsJson.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock30.Cells[(int)ItrTDSOth, 8].Value)));
                        TDS3DtlsJson.TDSSection = Conversions.ToString(withBlock30.Cells[(int)ItrTDSOth, 9].Value);
                        obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(TDS3DtlsJson);
                    }

                    obj_ITR_Json_MAIN.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = (long)Math.Round(Conversion.Val(txtTDS26QC.Text));
                }
            }

            // SerializeObject is called with no settings, so the output follows Newtonsoft's
            // defaults together with any attributes on the ITR4_25MainJson classes.
            string serializedJson = JsonConvert.SerializeObject(obj_ITR_Json_MAIN);
            // File.WriteAllText creates the file, or overwrites it completely if it exists.
            File.WriteAllText(streRF, serializedJson);
            // Outside save mode, the written file is passed to TPITRMod1.ConvertJSONToString with
            // the argument 4. The method then clears blnSaveReturn and returns null.
            if (!blnSaveReturn)
            {
                TPITRMod1.ConvertJSONToString(streRF, 4);
            }
            else
            {
                // In save mode the method returns the string True at once and skips the reset
                // below. blnSaveReturn therefore stays set for the next call unless the caller
                // clears it.
                GenerateJsonRet = Conversions.ToString(true);
                return GenerateJsonRet;
            }

            blnSaveReturn = false;
            return GenerateJsonRet;
        }
    }
}
