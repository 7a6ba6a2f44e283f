/*
 * Builds an updated income-tax return in the ITR-4 JSON layout from the values on this form and
 * writes it to disk. GenerateJson walks the form in one fixed order: creation info, personal data,
 * filing status, income and deductions, tax figures, refund accounts, each deduction schedule, the
 * business schedules, tax payments, and finally the updated-return parts A and B. It fills a
 * nested object tree rooted at ITR4Main. Text boxes are read through Conversion.Val and rounded to
 * whole numbers, and grid sheets are read row by row up to each sheet's NonEmptyRowCount. The
 * finished tree is serialized with Json.NET and written to the given path, then either handed to
 * TPITRMod1.ConvertJSONToString or reported back as "True", depending on blnSaveReturn.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds the return object from the current state of the form's controls and writes its
        /// JSON to streRF, replacing any file already there. Besides controls, it reads only the
        /// form-level flags blnNewTaxRegime and blnSaveReturn and the TPITRMod1 settings. Totals
        /// such as txtTotalIncome are copied rather than recomputed, so every calculated box must
        /// be current before the call. It returns null when blnSaveReturn is false and the text
        /// "True" when it is true. Conversion or file errors are not caught here and reach the
        /// caller.
        /// </summary>
        private string GenerateJson(string streRF)
        {
            // ret keeps its default of null unless the blnSaveReturn branch at the end assigns it.
            string ret = default;
            // The target path is recorded on the form first, so filePath holds streRF even if a
            // later step throws before the file is written.
            filePath = streRF;
            // Every level of the tree is created with new before any of its members are assigned.
            // The same create-then-fill order repeats for each section below, so a new section
            // must be constructed before its fields are set.
            BriteRex.API21.ITR4U_25MainJson ITR4Main = new BriteRex.API21.ITR4U_25MainJson();
            ITR4Main.ITR = new BriteRex.API21.ITR4U_25MainJson.ITRJson();
            ITR4Main.ITR.ITR4 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json();

            ITR4Main.ITR.ITR4.CreationInfo = new BriteRex.API21.ITR4U_25MainJson.ITRJson.CreationinfoJson();
            // The version text comes from the running application's product version, so it follows
            // whatever build produces the file.
            ITR4Main.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            // Both creator fields take the same TPITRMod1.strSWID value.
            ITR4Main.ITR.ITR4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            ITR4Main.ITR.ITR4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            // The creation date is the local date at the moment the JSON is built, formatted as a
            // four-digit year, two-digit month and two-digit day joined by hyphens.
            ITR4Main.ITR.ITR4.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
            // The intermediary city is emitted only when the trimmed text is non-empty. A box
            // holding only spaces counts as empty, and in that case the member is left unassigned.
            if (Strings.Trim(txtIntermediaryCity.Text) != "")
            {
                ITR4Main.ITR.ITR4.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }
            // Digest is given a fixed single hyphen. Nothing in this method computes a value over
            // the content for it.
            ITR4Main.ITR.ITR4.CreationInfo.Digest = "-";

            // The form header fields are fixed literals except the year. Only the assessment year
            // varies between runs.
            ITR4Main.ITR.ITR4.Form_ITR4 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Form_ITR4JSON();
            ITR4Main.ITR.ITR4.Form_ITR4.FormName = "ITR-4";
            ITR4Main.ITR.ITR4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
            // Only the first four characters of TPITRMod1.strAY are kept. For a value such as
            // "2025-26", Mid(…, 1, 4) yields "2025". A shorter string is returned whole rather
            // than throwing.
            ITR4Main.ITR.ITR4.Form_ITR4.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

            ITR4Main.ITR.ITR4.PersonalInfo = new BriteRex.API21.ITR4U_25MainJson.ITRJson.PersonalInfoJson();
            ITR4Main.ITR.ITR4.PersonalInfo.AssesseeName = new BriteRex.API21.ITR4U_25MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON();
            // Name parts are trimmed but not checked. An empty middle-name box is written as an
            // empty string rather than being left out.
            ITR4Main.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.PAN = Strings.Trim(txtPAN.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address = new BriteRex.API21.ITR4U_25MainJson.ITRJson.PersonalInfoJson.AddressJSON();
            // The four address boxes are copied in order and trimmed, with no check that any of
            // them is filled.
            ITR4Main.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.ResidenceName = Strings.Trim(txtAddress2.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            // State and country go through TPITRMod1 helpers that turn the combo box display text
            // into codes, so the shown text must match what those helpers expect.
            ITR4Main.ITR.ITR4.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // Val skips blanks and stops at the first character that is not part of a number. So
            // "400 001" becomes 400001, "40A" becomes 40 and an empty box becomes 0. The double is
            // then rounded and cast to long.
            ITR4Main.ITR.ITR4.PersonalInfo.Address.PinCode = (long)Math.Round(Conversion.Val(txtPIN.Text));
            // Both comparisons use the uppercased country, so "india" and "India" are treated
            // alike, and & evaluates both sides. Outside India, an empty zip box writes six X
            // characters and a filled box is copied as typed. For India, ZipCode is never
            // assigned.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & txtZipCode.Text == "")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX";
            }
            else if (Strings.UCase(cboCountry.Text) != "INDIA" & txtZipCode.Text != "")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Address.ZipCode = txtZipCode.Text;
            }
            // The landline object exists only when the phone box has non-space text. The STD code
            // is read even if its own box is empty, which gives 0.
            if ((txtPhoneNo.Text.Trim() != ""))
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Address.Phone = new BriteRex.API21.ITR4U_25MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson();
                ITR4Main.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = (long)Math.Round(Conversion.Val(txtSTDCode.Text));
                // The number passes through Val and back to text, which drops leading zeros and
                // anything after the digits. For example, "0221234" becomes "221234", and "12345
                // ext" becomes "12345".
                ITR4Main.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Conversions.ToString(Conversion.Val(Strings.Trim(txtPhoneNo.Text)));
            }
            // The primary mobile pair is always written. Empty boxes give 0 for both the country
            // code and the number.
            ITR4Main.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = (long)Math.Round(Conversion.Val(txtMobCon.Text));
            ITR4Main.ITR.ITR4.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The second mobile pair is written only when its number box is not exactly empty. The
            // matching country code comes from txtMobCon1, and both go through Val and rounding
            // like the primary pair.
            if (txtMobileNo2.Text != "")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = (long)Math.Round(Conversion.Val(txtMobCon1.Text));
                ITR4Main.ITR.ITR4.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(Strings.Trim(txtMobileNo2.Text)));
            }
            // The primary email goes through TPITRMod1.TrimSpaces, while the secondary email only
            // has its ends trimmed with Strings.Trim.
            ITR4Main.ITR.ITR4.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
            ITR4Main.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmailAddressSec.Text);
            
            // DOB is written only when IsDate accepts the masked text. That check and the
            // conversion both follow the current culture's date rules, and an unparseable date
            // leaves DOB unassigned rather than failing.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR4Main.ITR.ITR4.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }
            // For text shaped like "label : CODE", the part between the first and second colon is
            // trimmed and used. An empty combo writes "NA". Any other text without a colon leaves
            // EmployerCategory unassigned.
            if (cboEmployerCategory.Text.Contains(":"))
            {
                ITR4Main.ITR.ITR4.PersonalInfo.EmployerCategory = Strings.Trim(cboEmployerCategory.Text.Split(':')[1]);
            }
            else if (cboEmployerCategory.Text == "")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.EmployerCategory = "NA";
            }
            // Status is chosen by exact, case-sensitive text. "HUF" gives "H" and "Firm" gives
            // "F". Everything else, including an empty combo, gives "I".
            if (cboStatus.Text == "HUF")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Status = "H";
            }
            else if (cboStatus.Text == "Firm")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Status = "F";
            }
            else
            {
                ITR4Main.ITR.ITR4.PersonalInfo.Status = "I";
            }
            // The Aadhaar number is added only when the box is not empty, and TPITRMod1.TrimSpaces
            // is applied before it is stored.
            if (txtAadharNo.Text != "")
            {
                ITR4Main.ITR.ITR4.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
            }
            // FilingStatus is always created. Its members are filled from the return code, regime
            // choice, proviso answers, notices and representative details below.
            ITR4Main.ITR.ITR4.FilingStatus = new BriteRex.API21.ITR4U_25MainJson.ITRJson.FilingstatusJson();
            // With no return code chosen, the literal 21 is written. Otherwise the text before the
            // first hyphen is converted with ToLong, so an item like "11-Description" gives 11. A
            // prefix that is not a whole number makes ToLong throw.
            if (cboReturnCode.Text == "")
            {
                ITR4Main.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong("21");
            }
            else
            {
                ITR4Main.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong(Interaction.IIf(cboReturnCode.Text == null, "11", Strings.Split(cboReturnCode.Text, "-")[0]));
            }
            // The regime choice is read by position, not by text. Index 0 writes "Y", index 1
            // writes "N" and index 2 writes "NA". No selection (-1) leaves the flag and every Form
            // 10IEA field unassigned, so reordering the combo's items changes the output.
            if (cboOutNewTax.SelectedIndex == 0)
            {
                ITR4Main.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "Y";
                // Under index 0, the earlier-year Form 10IEA date and acknowledgement are added
                // only when the item text also contains "Yes". The date must parse and the
                // acknowledgement must have a positive Val.
                if (cboOutNewTax.Text.Contains("Yes"))
                {
                    if (Information.IsDate(mskForm10IEADate.Text))
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEADate_AY24_25 = Strings.Format(Conversions.ToDate(mskForm10IEADate.Text), "yyyy-MM-dd");
                    }
                    if (Conversion.Val(txtForm10IEAAckNo.Text) > 0)
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEAAckNo_AY24_25 = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo.Text));
                    }
                }
                // The continuation flag is "Y" only for an exact, case-sensitive "Yes" in cbo1.
                // Any other text, including empty, gives "N". IIf evaluates both branches, which
                // is harmless here because both are literals.
                ITR4Main.ITR.ITR4.FilingStatus.Yes_ContOptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo1.Text, "Yes", false) == 0, "Y", "N"));
                // When cbo1 reads exactly "No", the current-year date and acknowledgement are
                // taken from the second set of controls (mskForm10IEADate1, txtForm10IEAAckNo1).
                if(Operators.CompareString(cbo1.Text, "No", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate1.Text))
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate1.Text), "yyyy-MM-dd");
                    }
                    if (Conversion.Val(txtForm10IEAAckNo1.Text) > 0)
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo1.Text));
                    }
                }
            }
            else if (cboOutNewTax.SelectedIndex == 1)
            {
                // Under index 1, cbo2 decides the flag. If it reads "Yes", the third set of
                // controls supplies the date and acknowledgement into the same Form10IEADate and
                // Form10IEAAckNo members that index 0 uses.
                ITR4Main.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "N";
                ITR4Main.ITR.ITR4.FilingStatus.No_OptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo2.Text, "Yes", false) == 0, "Y", "N"));
                if (Operators.CompareString(cbo2.Text, "Yes", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate2.Text))
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate2.Text), "yyyy-MM-dd");
                    }
                    if (Conversion.Val(txtForm10IEAAckNo2.Text) > 0)
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo2.Text));
                    }
                }
            }
            else if (cboOutNewTax.SelectedIndex == 2)
            {
                // Under index 2 the same pattern uses cbo3 and the fourth set of controls. The
                // three branches are exclusive, so at most one set ever writes Form10IEADate.
                ITR4Main.ITR.ITR4.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 = "NA";
                ITR4Main.ITR.ITR4.FilingStatus.NA_OptOutNewTaxReg = Conversions.ToString(Interaction.IIf(Operators.CompareString(cbo3.Text, "Yes", false) == 0, "Y", "N"));
                if (Operators.CompareString(cbo3.Text, "Yes", false) == 0)
                {
                    if (Information.IsDate(mskForm10IEADate3.Text))
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate3.Text), "yyyy-MM-dd");
                    }
                    if (Conversion.Val(txtForm10IEAAckNo3.Text) > 0)
                    {
                        ITR4Main.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo3.Text));
                    }
                }
            }
            // The proviso sub-answers are written only when the main combo is exactly "Yes".
            // Otherwise only the flag "N" is emitted, and every sub-flag, amount and detail list
            // stays unassigned.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                ITR4Main.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y";
                // The deposit flag becomes "Y" when the combo says "Yes" or the amount box is
                // positive, and | evaluates both. For example, combo "No" with amount 1500000
                // still gives flag "Y" and an amount of 1500000. A flag of "N" leaves the amount
                // unassigned.
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0)
                {
                    ITR4Main.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    ITR4Main.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(txtDiposited1Crore.Text));
                }
                else
                {
                    ITR4Main.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }
                // The travel flag depends only on the combo. Its amount is read only on "Yes".
                // There is no amount-only override here, unlike the deposit answer above.
                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                {
                    ITR4Main.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    ITR4Main.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                }
                else
                {
                    ITR4Main.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }
                // The electricity answer follows the same combo-only rule as travel, with its
                // amount taken from txtElectric.
                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                {
                    ITR4Main.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    ITR4Main.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                }
                else
                {
                    ITR4Main.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }

                // The clause iv flag records only the Yes/No answer. Its detail rows are read from
                // the grid independently of this answer.
                if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    ITR4Main.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    ITR4Main.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "N";
                }
                // The clause iv grid is copied only inside the "Yes" branch. Column 0 gives the
                // nature text and column 1 the amount. Rows 0 through NonEmptyRowCount - 1 are
                // read in order.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR4Main.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                    // The loop counter i is reset to 0 by every for statement in this method, so
                    // no loop relies on a value left by an earlier one.
                    for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var clauseiv7provisio139iJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                        clauseiv7provisio139iJson.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        clauseiv7provisio139iJson.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                        ITR4Main.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iJson);
                    }
                }
            }
            else
            {
                ITR4Main.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N";
            }
            // The receipt and notice numbers are added only when they contain non-space text, and
            // both are trimmed.
            if (txtAcknowNo.Text.Trim() != "")
            {
                ITR4Main.ITR.ITR4.FilingStatus.ReceiptNo = Strings.Trim(txtAcknowNo.Text);
            }
            if (txtNoticeNo.Text.Trim() != "")
            {
                ITR4Main.ITR.ITR4.FilingStatus.NoticeNo = Strings.Trim(txtNoticeNo.Text);
            }
            // The original filing date and the notice date are each written only when their text
            // parses as a date. Otherwise they stay unassigned.
            if (Information.IsDate(txtRetDate.Text))
            {
                ITR4Main.ITR.ITR4.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
            }
            if (Information.IsDate(mskNoticeDate.Text))
            {
                ITR4Main.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }
            // Representative details are filled only for an exact "Yes". Any other answer writes
            // flag "N" and creates no AssesseeRep object.
            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                ITR4Main.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y";
                ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep = new BriteRex.API21.ITR4U_25MainJson.ITRJson.AssesseeRepJson();
                ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Strings.Trim(txtReprName.Text);
                if (Operators.CompareString(cboRepCapacity.Text, "", false) != 0)
                {
                    // The capacity keeps only the first character of the chosen text, uppercased.
                    // A choice like "xyz" gives "X". An empty combo writes an empty string
                    // instead, which avoids Substring failing on empty text.
                    ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                }
                else
                {
                    ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "";
                }
                // The representative address is copied untrimmed, while the name is trimmed and
                // the PAN is uppercased.
                ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text;
                ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = Strings.UCase(mskReprPAN.Text);
                ITR4Main.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = TPITRMod1.TrimSpaces(txtReprAadhar.Text);
            }
            else
            {
                ITR4Main.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N";
            }
            // The due date is written only when the combo text parses as a date. It uses the same
            // yyyy-MM-dd format as the other dates.
            if (Information.IsDate(cboITRDueDate.Text))
            {
                ITR4Main.ITR.ITR4.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            }

            // IncomeDeductions is always created, and most of its money members are written even
            // when zero.
            ITR4Main.ITR.ITR4.IncomeDeductions = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson();
            ITR4Main.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = (long)Math.Round(Conversion.Val(txtBusinessIncome.Text));
            // Gross salary adds the three salary boxes and rounds once. For example, 500000 +
            // 20000.4 + 10000.4 = 530000.8, which rounds to 530001. The three separate members
            // below are each rounded on their own, to 500000, 20000 and 10000, so their sum can
            // differ from GrossSalary by rounding.
            ITR4Main.ITR.ITR4.IncomeDeductions.GrossSalary = (long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.Salary = (long)Math.Round(Conversion.Val(txtSal.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.PerquisitesValue = (long)Math.Round(Conversion.Val(txtSalPer.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.ProfitsInSalary = (long)Math.Round(Conversion.Val(txtSalLieu.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.IncomeNotified89A = (long)Math.Round(Conversion.Val(txtSalNotified89A.Text));
            // The list of notified-country salary rows is built only when the notified amount is
            // positive. Each row takes the country code from column 0 and the amount from column
            // 1.
            if (Conversion.Val(txtSalNotified89A.Text) > 0)
            {
                ITR4Main.ITR.ITR4.IncomeDeductions.IncomeNotified89AType = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson>();
                for (i = 0; i <= sprSal89A_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var NotifyJSONSalij = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson();
                    NotifyJSONSalij.NOT89ACountrycode = Conversions.ToString(sprSal89A_Sheet1.Cells[i, 0].Value);
                    NotifyJSONSalij.NOT89AAmount = (long)Math.Round(Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
                    ITR4Main.ITR.ITR4.IncomeDeductions.IncomeNotified89AType.Add(NotifyJSONSalij);
                }
            }
            ITR4Main.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A = (long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text));
            // Exempt allowances are emitted only when the allowance grid has rows. The total comes
            // from txtSalAllow, not from adding the rows.
            if(sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json();
                ITR4Main.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson>();
                for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var allowanceJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                    // A row whose column 0 text starts with "Sec" keeps that cell's value as the
                    // nature code. Every other row is written as "OTH", with the free description
                    // from column 1. The amount always comes from column 2.
                    if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                    {
                        allowanceJson.SalNatureDesc = Conversions.ToString(sprSalAllowance_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        allowanceJson.SalNatureDesc = "OTH";
                        allowanceJson.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                    }
                    allowanceJson.SalOthAmount = (long)Math.Round(Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                    ITR4Main.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(allowanceJson);
                }
                ITR4Main.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)Math.Round(Conversion.Val(txtSalAllow.Text));
            }
            ITR4Main.ITR.ITR4.IncomeDeductions.Increliefus89A = (long)Math.Round(Conversion.Val(txtIncreliefus89A.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.NetSalary = (long)Math.Round(Conversion.Val(txtSalNet.Text));
            // Deduction under section 16 adds the three deduction boxes before rounding. For
            // example, 50000 + 0 + 2500 gives 52500. Each part is also written separately below.
            ITR4Main.ITR.ITR4.IncomeDeductions.DeductionUs16 = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.DeductionUs16ia = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = (long)Math.Round(Conversion.Val(txtSal16iiDed.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = (long)Math.Round(Conversion.Val(txtSal16iiiDed.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.IncomeFromSal = (long)Math.Round(Conversion.Val(txtSalIncome.Text));
            // TypeOfHP is written only when house income, interest or rent is non-zero, or a
            // property type is chosen. It is then the first character of the chosen text, or an
            // empty string when no type is chosen. With all three at zero and no type, it stays
            // unassigned.
            if (!(Conversion.Val(txtHouseIncome.Text) == 0 & Conversion.Val(txtHpInterest.Text) == 0 & Conversion.Val(txtHPRent.Text) == 0 & cboHPType.Text == ""))
            {
                if (cboHPType.Text == "")
                {
                    ITR4Main.ITR.ITR4.IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    ITR4Main.ITR.ITR4.IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }
            }
            // The house property amounts after the type check are written in every case, so they
            // appear as zeros when the section is unused.
            ITR4Main.ITR.ITR4.IncomeDeductions.GrossRentReceived = (long)Math.Round(Conversion.Val(txtHPRent.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = (long)Math.Round(Conversion.Val(txtHPMuncipal.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.AnnualValue = (long)Math.Round(Conversion.Val(txtHPAnnu.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = (long)Math.Round(Conversion.Val(txtHP30.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.InterestPayable = (long)Math.Round(Conversion.Val(txtHpInterest.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = (long)Math.Round(Conversion.Val(txtHouseIncome.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.IncomeOthSrc = (long)Math.Round(Conversion.Val(txtOtherIncom.Text));
            // The other-sources block is created only when its grid has rows. Column 0 holds a
            // nature code, column 1 a description or country and column 2 the amount.
            if (sprOS_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.IncomeDeductions.OthersInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson();
                ITR4Main.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype>();
                for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var osJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                    // Rows coded "NOT89A" get a one-entry country list. The comparison is on the
                    // cell's object value, so it is an exact text match.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                    {
                        osJson.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                        osJson.NOT89A = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson>();
                        var osNotifyJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson();
                        // When the country cell contains a hyphen, only the trimmed text before
                        // the first hyphen is kept, so "AB - Name" gives "AB". Otherwise the whole
                        // cell text is used.
                        if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                        {
                            osNotifyJson.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                        }
                        else
                        {
                            osNotifyJson.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                        }
                        osNotifyJson.NOT89AAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                        osJson.NOT89A.Add(osNotifyJson);
                    }
                    else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                    {
                        osJson.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        osJson.OthSrcNatureDesc = "OTH";
                        osJson.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                    }

                    // Every row, including NOT89A rows, takes its amount from column 2.
                    osJson.OthSrcOthAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                    // The row is added to the list before its dividend or notified breakdown is
                    // attached. Because the list holds the same object, details set afterwards
                    // still appear in the output.
                    ITR4Main.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(osJson);
                    // Dividend rows take their five period amounts from row 0, columns 1 to 5, of
                    // the accrual sheet. Every "DIV" row therefore receives the same breakdown.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false))
                    {
                        osJson.DividendInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson();
                        osJson.DividendInc.DateRange = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon();
                        osJson.DividendInc.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
                        osJson.DividendInc.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
                        osJson.DividendInc.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
                        osJson.DividendInc.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
                        osJson.DividendInc.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
                    }
                    // NOT89A rows take their period amounts from row 1 of the accrual sheet
                    // instead, again columns 1 to 5.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                    {
                        osJson.NOT89AInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson();
                        osJson.NOT89AInc.DateRange = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson.DaterangeJSon();
                        osJson.NOT89AInc.DateRange.Upto15Of6 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
                        osJson.NOT89AInc.DateRange.Upto15Of9 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
                        osJson.NOT89AInc.DateRange.Up16Of9To15Of12 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
                        osJson.NOT89AInc.DateRange.Up16Of12To15Of3 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
                        osJson.NOT89AInc.DateRange.Up16Of3To31Of3 = (int)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
                    }
                }
            }
            ITR4Main.ITR.ITR4.IncomeDeductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDed57iia.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.Increliefus89AOS = (int)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            // Both gross total income figures are copied from their boxes. Nothing here checks
            // them against the income heads above.
            ITR4Main.ITR.ITR4.IncomeDeductions.GrossTotIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.GrossTotIncomeIncLTCG112A = (long)Math.Round(Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text));

            // Two passes over the deduction grid fill two parallel objects. This pass copies
            // column 1 into UsrDeductUndChapVIA, and the second pass copies column 2 into
            // DeductUndChapVIA. Both objects are created even when the grid is empty.
            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson();
            for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
            {
                string dedCode = sprDeduction_Sheet1.Cells[i, 0].Text;
                // A null cell text becomes "" and falls through the switch. Codes that are not
                // listed, or differ in case, are ignored. If a code appears on two rows, the later
                // row overwrites the earlier one.
                switch (dedCode ?? "")
                {
                    case "80C":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            // PRANNum is shared by the three pension codes. Whichever of those
                            // rows comes last in the grid sets it, from column 3.
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                            break;
                        }

                    case "80CCD1B":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80D":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80DD":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80DDB":
                        {
                            // For 80DDB, the user type is taken from column 3 through a TPITRMod1
                            // helper, and the disease name from column 4, before the amount is
                            // set.
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[i, 3].Text));
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Conversions.ToString(sprDeduction_Sheet1.Cells[i, 4].Value);
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80E":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EE":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80G":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80GG":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            // For 80GG, column 3 holds the acknowledgement text, which is copied
                            // as-is next to the amount.
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                            break;
                        }

                    case "80GGC":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80U":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCH":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }
                }
            }

            // The total is copied from txtDeduction rather than summed from the rows, so it
            // matches the grid only if the form keeps it in step.
            ITR4Main.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtDeduction.Text));

            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = new BriteRex.API21.ITR4U_25MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson();

            // The second pass uses the same code matching as the first but reads column 2. Its
            // extra-detail fields are not set again here.
            for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
            {
                string dedCode = sprDeduction_Sheet1.Cells[i, 0].Text;
                switch (dedCode ?? "")
                {
                    case "80C":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCD1B":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80D":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80DD":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80DDB":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80E":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EE":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80G":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80GG":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80GGC":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80U":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCH":
                        {
                            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                }
            }
            // The allowed-deduction total and the final total income are copied from their boxes,
            // after both deduction passes.
            ITR4Main.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtTotalDeduction.Text));
            ITR4Main.ITR.ITR4.IncomeDeductions.TotalIncome = (long)Math.Round(Conversion.Val(txtTotalIncome.Text));

            ITR4Main.ITR.ITR4.TaxComputation = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxcomputationJson();
            // Tax computation figures are copied straight from the form's calculated boxes, and no
            // arithmetic is done here.
            ITR4Main.ITR.ITR4.TaxComputation.TotalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text));
            ITR4Main.ITR.ITR4.TaxComputation.Rebate87A = (long)Math.Round(Conversion.Val(txt87A.Text));
            ITR4Main.ITR.ITR4.TaxComputation.TaxPayableOnRebate = (long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text));
            ITR4Main.ITR.ITR4.TaxComputation.EducationCess = (long)Math.Round(Conversion.Val(txtEducationCess.Text));
            ITR4Main.ITR.ITR4.TaxComputation.GrossTaxLiability = (long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text));
            // Relief under section 89 is written only when the box is non-zero. A negative value
            // still counts as non-zero and is written.
            if (Conversion.Val(txtRelief89.Text) != 0)
            {
                ITR4Main.ITR.ITR4.TaxComputation.Section89 = (long)Math.Round(Conversion.Val(txtRelief89.Text));
            }
            ITR4Main.ITR.ITR4.TaxComputation.NetTaxLiability = (long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text));
            // The interest object is always created, and all four interest and fee amounts are
            // written even when zero.
            ITR4Main.ITR.ITR4.TaxComputation.IntrstPay = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxcomputationJson.IntrstpayJson();
            ITR4Main.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = (long)Math.Round(Conversion.Val(txtInterest234A.Text));
            ITR4Main.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = (long)Math.Round(Conversion.Val(txtInterest234B.Text));
            ITR4Main.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = (long)Math.Round(Conversion.Val(txtInterest234C.Text));
            ITR4Main.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = (long)Math.Round(Conversion.Val(txtInterest234F.Text));
            ITR4Main.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = (long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text));

            // Taxes paid and the balance payable come from their totals boxes. The per-payment
            // schedules further down are filled separately and are not used to derive these.
            ITR4Main.ITR.ITR4.TaxPaid = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxpaidJson();
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxpaidJson.TaxespaidJson();
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = (long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text));
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid.TDS = (long)Math.Round(Conversion.Val(txtTDSPaid.Text));
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid.TCS = (long)Math.Round(Conversion.Val(txtTCSPaid.Text));
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)Math.Round(Conversion.Val(txtSATaxPaid.Text));
            ITR4Main.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text));
            ITR4Main.ITR.ITR4.TaxPaid.BalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayable.Text));
            ITR4Main.ITR.ITR4.Refund = new BriteRex.API21.ITR4U_25MainJson.ITRJson.RefundJson();
            // The refund amount is always written. Bank accounts follow in their own list.
            ITR4Main.ITR.ITR4.Refund.RefundDue = (long)Math.Round(Conversion.Val(txtRefund.Text));

            ITR4Main.ITR.ITR4.Refund.BankAccountDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson();
            // The additional bank list is always created, so it is present even when the grid is
            // empty. Column 0 is the IFSC, trimmed and uppercased. Columns 1 and 2 are the bank
            // name and account number, and column 3 is the account type.
            ITR4Main.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson>();

            for (i = 0; i <= sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                var addBankDtlJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson();
                addBankDtlJson.IFSCCode = Strings.UCase(Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text));
                addBankDtlJson.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
                addBankDtlJson.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
                addBankDtlJson.AccountType = Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value);
                // The refund choice becomes the text "true" only for an exact "Yes" in column 4.
                // Any other text becomes "false". Both are assigned as strings.
                addBankDtlJson.UseForRefund = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", false) == 0, "true", "false"));
                ITR4Main.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(addBankDtlJson);
            }
            // 'JSON Schedule 80G

            if ((Conversion.Val(txtTotalDonat80G.Text) > 0) | (Conversion.Val(txtTotEligibleDonat80G.Text) > 0))
            {
                // Schedule 80G is built when either total donations or total eligible donations is
                // positive, and | evaluates both. The overall totals at the end of this block are
                // written whenever the block runs.
                ITR4Main.ITR.ITR4.Schedule80G = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson();
                // The four donation grids A, B, C and D share one column layout. Column 0 is the
                // name, 1 the address, 2 the city, 3 the state text and 4 the PIN. Column 5 is the
                // donee PAN, 6 the ARN, 7 cash, 8 other mode, 9 the total and 10 the eligible
                // amount.
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.Don100percentJson();
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                     
                    for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var donate100Person = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donate100Person.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                        donate100Person.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                        donate100Person.ArnNbr = spr80GA_Sheet1.Cells[i, 6].Text;
                        donate100Person.AddressDetail = new BriteRex.API21.ITR4U_25MainJson.ITRJson.AddressdetailJson();
                        donate100Person.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                        donate100Person.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                        // The state text goes through TPITRMod1.EncodeState, as with the main
                        // address. The PIN uses Val on the cell text, so spaces inside it are
                        // skipped.
                        donate100Person.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                        donate100Person.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Text.ToString()));
                        donate100Person.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                        donate100Person.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                        donate100Person.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                        donate100Person.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 10].Value));
                        ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(donate100Person);
                    }
                    // Each group's totals come from its own A, B, C or D text boxes, not from the
                    // rows just read.
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    // Grid B fills the fifty-percent group that needs no approval. Each group is
                    // created only when its own grid has rows.
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson();
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var donate50Person = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        donate50Person.DoneeWithPanName =  spr80GB_Sheet1.Cells[i, 0].Text;
                        donate50Person.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                        donate50Person.ArnNbr = spr80GB_Sheet1.Cells[i, 6].Text;
                        donate50Person.AddressDetail= new BriteRex.API21.ITR4U_25MainJson.ITRJson.AddressdetailJson();
                        donate50Person.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                        donate50Person.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                        donate50Person.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                        donate50Person.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Text.ToString()));
                        donate50Person.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                        donate50Person.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                        donate50Person.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                        donate50Person.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 10].Value));
                        ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(donate50Person);
                    }
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    // Grid C fills the hundred-percent group that needs approval, with totals from
                    // the C boxes.
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson();
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var donate80GCPerson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            donate80GCPerson.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                            donate80GCPerson.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                            donate80GCPerson.ArnNbr = spr80GC_Sheet1.Cells[i, 6].Text;
                            donate80GCPerson.AddressDetail = new BriteRex.API21.ITR4U_25MainJson.ITRJson.AddressdetailJson();
                            donate80GCPerson.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                            donate80GCPerson.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                            donate80GCPerson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                            donate80GCPerson.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Text.ToString()));
                            donate80GCPerson.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                            donate80GCPerson.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                            donate80GCPerson.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                            donate80GCPerson.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 10].Value));
                            ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(donate80GCPerson);
                        }
                    }
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    // Grid D fills the fifty-percent group that needs approval, with totals from
                    // the D boxes.
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson();
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var donate80GDPerson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            donate80GDPerson.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                            donate80GDPerson.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                            donate80GDPerson.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                            donate80GDPerson.AddressDetail = new BriteRex.API21.ITR4U_25MainJson.ITRJson.AddressdetailJson();
                            donate80GDPerson.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                            donate80GDPerson.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                            donate80GDPerson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                            donate80GDPerson.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Text.ToString()));
                            donate80GDPerson.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                            donate80GDPerson.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                            donate80GDPerson.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                            donate80GDPerson.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                            ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(donate80GDPerson);
                        }
                    }
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    ITR4Main.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }
                // The four overall 80G totals are written whenever the schedule exists, even if
                // all four groups are absent.
                ITR4Main.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                ITR4Main.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                ITR4Main.ITR.ITR4.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonat80G.Text));
                ITR4Main.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text));
            }
            // 'JSON for Schedule 80D -----------------------------------------------------
            if ((Operators.CompareString(cboStatus.Text, "Firm", false) != 0) & !blnNewTaxRegime)
            {
                // Schedule 80D is created only when the status is not exactly "Firm" and
                // blnNewTaxRegime is false.
                ITR4Main.ITR.ITR4.Schedule80D = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon();
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
                // The self-and-family flag is "Y" for an exact "Yes" and "N" for an exact "No".
                // Any other text, including empty, writes "S".
                if (cboSeniorCitizenFlag.Text == "Yes")
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (cboSeniorCitizenFlag.Text == "No")
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Conversion.Val(txtSelfAndFamily.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
                // The parents flag follows the same mapping, except that the fallback for any
                // other text is "P".
                if (cboParentsSeniorCitizenFlag.Text == "Yes")
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (cboParentsSeniorCitizenFlag.Text == "No")
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Conversion.Val(txtParents.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
                // The eligible deduction is copied from its box after all fourteen 80D amounts,
                // with no total computed here.
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));
            }

            // Each of the four insurance-detail blocks runs when its own premium box is positive.
            // Column 0 is the insurer, column 1 the policy number and column 2 the amount.
            // TotalPayments repeats the premium box.
            if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
            {
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamHIDtlsJson();
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                // The loop bound is NonEmptyRowCount - 1 cast to short. With no rows it is -1, so
                // the body never runs and only the empty list and the total are written.
                for (short index = 0, loopTo2 = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); index <= loopTo2; index += 1)
                {
                    var selfHealthJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    selfHealthJson.InsurerName = spr80DHealthIns1a_Sheet1.Cells[index, 0].Text;
                    selfHealthJson.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[index, 1].Text;
                    selfHealthJson.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[index, 2].Text));
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(selfHealthJson);
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
            }

            // The senior-citizen self-and-family premiums use grid 1b with the same three-column
            // layout.
            if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0)
            {
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short index = 0, loopTo3 = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); index <= loopTo3; index += 1)
                {
                    var selfHealthSrCtzJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    selfHealthSrCtzJson.InsurerName = spr80DHealthIns1b_Sheet1.Cells[index, 0].Text;
                    selfHealthSrCtzJson.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[index, 1].Text;
                    selfHealthSrCtzJson.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[index, 2].Text));
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(selfHealthSrCtzJson);
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
            }

            // Parents' premiums use grid 2a.
            if (Conversion.Val(txtHlthInsPremParents.Text) > 0)
            {
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsHIDtlsJson();
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short index = 0, loopTo4 = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); index <= loopTo4; index += 1)
                {
                    var ParHealthJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    ParHealthJson.InsurerName = spr80DHealthIns2a_Sheet1.Cells[index, 0].Text;
                    ParHealthJson.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[index, 1].Text;
                    ParHealthJson.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[index, 2].Text));
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(ParHealthJson);
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
            }

            // Senior-citizen parents' premiums use grid 2b, which completes the four insurance
            // blocks.
            if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0)
            {
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsSrCtznHIDtlsJson();
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                for (short index = 0, loopTo5 = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); index <= loopTo5; index += 1)
                {
                    var ParSrCitizenHealthJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                    ParSrCitizenHealthJson.InsurerName = spr80DHealthIns2b_Sheet1.Cells[index, 0].Text;
                    ParSrCitizenHealthJson.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[index, 1].Text;
                    ParSrCitizenHealthJson.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[index, 2].Text));
                    ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(ParSrCitizenHealthJson);
                }
                ITR4Main.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
            }

            // json for schedule 80D completed--------------------------------------------
            // 'JSON For 80DD
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                // Schedule80DD is one object rather than a list. Each grid row is written over the
                // same members, so the serialized values are those of the last row read.
                ITR4Main.ITR.ITR4.Schedule80DD = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80DDJson();
                for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // The column order is 0 nature, 1 amount, 2 dependent type, 3 PAN, 4 Aadhaar,
                    // 5 disability type, 6 Form 10IA acknowledgement and 7 UDID. The last three go
                    // through TPITRMod1.TrimSpaces.
                    ITR4Main.ITR.ITR4.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                    ITR4Main.ITR.ITR4.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val(spr80DD_Sheet1.Cells[i, 1].Value));
                    ITR4Main.ITR.ITR4.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                    ITR4Main.ITR.ITR4.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                    ITR4Main.ITR.ITR4.Schedule80DD.DependentAadhaar = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[i, 4].Text);
                    ITR4Main.ITR.ITR4.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 5].Value);
                    ITR4Main.ITR.ITR4.Schedule80DD.Form10IAAckNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[i, 6].Text);
                    ITR4Main.ITR.ITR4.Schedule80DD.UDIDNum = TPITRMod1.TrimSpaces(spr80DD_Sheet1.Cells[i, 7].Text);
                }
            }
            // 'JSON for 80U
            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                // Schedule80U is also a single object written row by row. Its columns are 0
                // nature, 1 type, 2 amount, 3 acknowledgement and 4 UDID, with no space trimming.
                ITR4Main.ITR.ITR4.Schedule80U = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80UJson();
                for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    ITR4Main.ITR.ITR4.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                    ITR4Main.ITR.ITR4.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 1].Value);
                    ITR4Main.ITR.ITR4.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val(spr80U_Sheet1.Cells[i, 2].Value));
                    ITR4Main.ITR.ITR4.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                    ITR4Main.ITR.ITR4.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                }
            }

            // 'JSON for 80GGC
            ITR4Main.ITR.ITR4.Schedule80GGC = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80GGCJson();
            // Schedule80GGC was created just above, so it is present even with no rows. Details
            // and totals are added only when the grid has rows.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var Schedule80GGCJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    // The donation date in column 0 is optional and written only when it parses.
                    // Columns 1 to 4 are amounts read from cell text. Column 5 is the transaction
                    // reference and column 6 the IFSC, copied without uppercasing.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        Schedule80GGCJson.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    Schedule80GGCJson.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    Schedule80GGCJson.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    Schedule80GGCJson.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    Schedule80GGCJson.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    Schedule80GGCJson.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    Schedule80GGCJson.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR4Main.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails.Add(Schedule80GGCJson);
                }
                ITR4Main.ITR.ITR4.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR4Main.ITR.ITR4.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR4Main.ITR.ITR4.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR4Main.ITR.ITR4.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }
            // 'JSON for 80E
            if (Conversion.Val(txtTot80E.Text) > 0)
            {
                // Schedule 80E is built when the total interest box is positive. The loan grid is
                // then read even if it has no rows, which gives an empty list.
                ITR4Main.ITR.ITR4.Schedule80E = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EJSon();
                ITR4Main.ITR.ITR4.Schedule80E.Schedule80EDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var interestJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                    // The loan grids for 80E, 80EE, 80EEA, 80EEB and 24B share a layout. Column 0
                    // is the lender type, 1 the institution and 2 the account number, both
                    // trimmed. Column 3 is an optional date, and columns 4 to 6 are the total
                    // loan, outstanding amount and interest.
                    interestJson.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value);
                    interestJson.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[i, 1].Text);
                    interestJson.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        interestJson.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    interestJson.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Value));
                    interestJson.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Value));
                    interestJson.Interest80E = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value));
                    ITR4Main.ITR.ITR4.Schedule80E.Schedule80EDtls.Add(interestJson);
                }
                ITR4Main.ITR.ITR4.Schedule80E.TotalInterest80E = (long)Math.Round(Conversion.Val(txtTot80E.Text));
            }
            // 'JSON for 80EE
            if (Conversion.Val(txtTot80EE.Text) > 0)
            {
                // 80EE uses the same rule: total box positive, rows from sprInt80EE, total copied
                // from txtTot80EE.
                ITR4Main.ITR.ITR4.Schedule80EE = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEJson();
                ITR4Main.ITR.ITR4.Schedule80EE.Schedule80EEDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                for (i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var interestJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                    interestJson.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[i, 0].Value);
                    interestJson.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 1].Text);
                    interestJson.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text))
                    {
                        interestJson.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    interestJson.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Value));
                    interestJson.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Value));
                    interestJson.Interest80EE = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value));
                    ITR4Main.ITR.ITR4.Schedule80EE.Schedule80EEDtls.Add(interestJson);
                }
                ITR4Main.ITR.ITR4.Schedule80EE.TotalInterest80EE = (long)Math.Round(Conversion.Val(txtTot80EE.Text));
            }
            // 'JSON For 80EEA
            if (Conversion.Val(txtTot80EEA.Text) > 0)
            {
                // 80EEA also records the property's stamp duty value from its own box, written
                // before the loan rows.
                ITR4Main.ITR.ITR4.Schedule80EEA = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEAJSon();
                ITR4Main.ITR.ITR4.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                ITR4Main.ITR.ITR4.Schedule80EEA.Schedule80EEADtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                for (i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var interestJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                    interestJson.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[i, 0].Value);
                    interestJson.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 1].Text);
                    interestJson.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        interestJson.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    interestJson.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Value));
                    interestJson.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Value));
                    interestJson.Interest80EEA = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value));
                    ITR4Main.ITR.ITR4.Schedule80EEA.Schedule80EEADtls.Add(interestJson);
                }
                ITR4Main.ITR.ITR4.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
            }
            // 'JSON For 80EEB
            if (Conversion.Val(txtTot80EEB.Text) > 0)
            {
                // 80EEB adds the vehicle registration number from column 7, trimmed, to the shared
                // loan layout.
                ITR4Main.ITR.ITR4.Schedule80EEB = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEBJSon();
                ITR4Main.ITR.ITR4.Schedule80EEB.Schedule80EEBDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                for (i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var evehicleJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                    evehicleJson.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[i, 0].Value);
                    evehicleJson.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 1].Text);
                    evehicleJson.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        evehicleJson.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    evehicleJson.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Value));
                    evehicleJson.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Value));
                    evehicleJson.Interest80EEB = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Value));
                    evehicleJson.VehicleRegNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 7].Text);
                    ITR4Main.ITR.ITR4.Schedule80EEB.Schedule80EEBDtls.Add(evehicleJson);
                }
                ITR4Main.ITR.ITR4.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
            }

            // 'JSON for 80C
            if (Conversion.Val(txtTot80C.Text) > 0)
            {
                // Schedule 80C rows carry only an amount in column 0 and an identification number
                // in column 1. The block runs only when txtTot80C is positive.
                ITR4Main.ITR.ITR4.Schedule80C = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80CJSon();
                ITR4Main.ITR.ITR4.Schedule80C.Schedule80CDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var sch80CJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                    sch80CJson.Amount = (long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value));
                    sch80CJson.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[i, 1].Text);
                    ITR4Main.ITR.ITR4.Schedule80C.Schedule80CDtls.Add(sch80CJson);
                }
                ITR4Main.ITR.ITR4.Schedule80C.TotalAmt = (long)Math.Round(Conversion.Val(txtTot80C.Text));
            }

            // 'JSON for 24B
            if (Conversion.Val(txttotHPInt.Text) > 0)
            {
                // Housing-loan interest rows are emitted when the total interest box is positive,
                // using the shared loan layout.
                ITR4Main.ITR.ITR4.ScheduleUs24B = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleUs24BJSon();
                ITR4Main.ITR.ITR4.ScheduleUs24B.ScheduleUs24BDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
                for (i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var interestJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
                    interestJson.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[i, 0].Value);
                    interestJson.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[i, 1].Text);
                    interestJson.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprHPInterest_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                    {
                        interestJson.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    interestJson.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[i, 4].Value));
                    interestJson.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[i, 5].Value));
                    interestJson.InterestUs24B = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[i, 6].Value));
                    ITR4Main.ITR.ITR4.ScheduleUs24B.ScheduleUs24BDtls.Add(interestJson);
                }
                ITR4Main.ITR.ITR4.ScheduleUs24B.TotalInterestUs24B = (long)Math.Round(Conversion.Val(txttotHPInt.Text));
            }

            // 'JSON for House Rent
            if (!blnNewTaxRegime)
            {
                // The rent allowance schedule is built only under the old regime, and only when
                // the place-of-work cell at row 0, column 1, has text. Rows 0 to 8 of column 1 map
                // one-to-one onto its nine members.
                if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
                {
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.BasicSalary = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.DearnessAllwnc = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleEA10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value));
                }
            }

            // 'JSON for Exempt Income
            if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
            {
                // Exempt income is emitted only when its grid has rows. The total comes from
                // txtExemptOth.
                ITR4Main.ITR.ITR4.TaxExmpIntIncDtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxexmpintincdtlsJson();
                ITR4Main.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson();
                ITR4Main.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson>();
                for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var exemptIncomeList = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson();
                    // A row keeps its column 0 value as the nature when the text starts with "Sec"
                    // or equals "Agriculture Income" exactly. Any other row becomes "OTH" with its
                    // description from column 1. Column 2 is the amount.
                    if (sprExemptIncome_Sheet1.Cells[i, 0].Text.StartsWith("Sec") | (Operators.CompareString(sprExemptIncome_Sheet1.Cells[i, 0].Text, "Agriculture Income", false) == 0))
                    {
                        exemptIncomeList.NatureDesc = Conversions.ToString(sprExemptIncome_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        exemptIncomeList.NatureDesc = "OTH";
                        exemptIncomeList.OthNatOfInc = sprExemptIncome_Sheet1.Cells[i, 1].Text;
                    }
                    exemptIncomeList.OthAmount = (long)Math.Round(Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value));
                    ITR4Main.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(exemptIncomeList);
                }
                ITR4Main.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = (long)Math.Round(Conversion.Val(txtExemptOth.Text));
            }

            // 'JSON for Long term Capital Gain
            if (Conversion.Val(txtCGSale.Text) > 0 | Conversion.Val(txtCGCost.Text) > 0)
            {
                // The long-term gain block appears when either the sale value or the cost is
                // positive. The gain itself is copied from txtLTCG112A, not computed from the
                // other two.
                ITR4Main.ITR.ITR4.LTCG112A = new BriteRex.API21.ITR4U_25MainJson.ITRJson.LTCG112AJson();
                ITR4Main.ITR.ITR4.LTCG112A.TotSaleCnsdrn = (long)Math.Round(Conversion.Val(txtCGSale.Text));
                ITR4Main.ITR.ITR4.LTCG112A.TotCstAcqisn = (long)Math.Round(Conversion.Val(txtCGCost.Text));
                ITR4Main.ITR.ITR4.LTCG112A.LongCap112A = (long)Math.Round(Conversion.Val(txtLTCG112A.Text));
            }

            // 'JSON for Verification
            ITR4Main.ITR.ITR4.Verification = new BriteRex.API21.ITR4U_25MainJson.ITRJson.VerificationJson();
            // The verification name, father's name and PAN are trimmed copies of their boxes.
            ITR4Main.ITR.ITR4.Verification.Declaration = new BriteRex.API21.ITR4U_25MainJson.ITRJson.VerificationJson.DeclarationJson();
            ITR4Main.ITR.ITR4.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            ITR4Main.ITR.ITR4.Verification.Declaration.FatherName = Strings.Trim( txtFatherName.Text);
            ITR4Main.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
            // Capacity is the text before the first hyphen, untrimmed, so any space before the
            // hyphen stays in the value. Text without a hyphen writes an empty string.
            if (cboCapacity.Text.Contains("-"))
            {
                ITR4Main.ITR.ITR4.Verification.Capacity = cboCapacity.Text.Split('-')[0];
            }
            else
            {
                ITR4Main.ITR.ITR4.Verification.Capacity = "";
            }
            ITR4Main.ITR.ITR4.Verification.Place = txtFormPlace.Text.Trim();
            // The preparer block is added only when the ID box is not exactly empty. The ID is
            // copied untrimmed, while the name is trimmed.
            if (Operators.CompareString(txtTRPIDNo.Text, "", false) != 0)
            {
                ITR4Main.ITR.ITR4.TaxReturnPreparer = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TaxReturnPreparerJson();
                ITR4Main.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text;
                ITR4Main.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Strings.Trim(txtNameOfTRP.Text);
                ITR4Main.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = (long)Math.Round(Conversion.Val(txtTRPAmount.Text));
            }
            // 'JSON for 44AD
            ITR4Main.ITR.ITR4.ScheduleBP = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson();
            // ScheduleBP, created just above, is always emitted. The nature-of-business grid
            // serves all three presumptive schemes: column 3 names the scheme, and each scheme's
            // list takes only rows whose column 3 matches exactly.
            string c = "";
            // The 44AD list is built only when the grid has rows and the 44AD total is positive,
            // and & evaluates both.
            if ((sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(txtTotal44AD.Text) > 0))
            {
                ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44AD = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44adJson>();
                for (i = 0; i <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AD", false) == 0)
                    {
                        var Chap192406Json = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44adJson();
                        // Every en dash is removed from the name (column 1) and the description
                        // (column 2). Replace starting at position 1 with count -1 removes all
                        // occurrences. The code in column 0 is copied as-is.
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        Chap192406Json.NameOfBusiness = c;
                        Chap192406Json.CodeAD = (sprNatureOfBusiness_Sheet1.Cells[i, 0].Text);
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        Chap192406Json.Description = c;
                        ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(Chap192406Json);
                    }
                }
            }
            // The 44AD turnover figures are written even when the list above was skipped, so they
            // appear as zeros for a return without this scheme.
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson();
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOver = (long)Math.Round(Conversion.Val(txtGTO44AD.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = (long)Math.Round(Conversion.Val(txtGTOaccount.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOverInCash = (long)Math.Round(Conversion.Val(txtGTOCash.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = (long)Math.Round(Conversion.Val(txtGTOother.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = (long)Math.Round(Conversion.Val(txtGTO6Per.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = (long)Math.Round(Conversion.Val(txtGTO8Per.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = (long)Math.Round(Conversion.Val(txtTotal44AD.Text));
            // 'Json for 44AD completed-------
            // 'JSON for 44ADA
            if ((sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(txtGTO44ADA.Text) > 0))
            {
                // The 44ADA list depends on gross receipts being positive rather than on its total
                // box. Matching rows must read exactly "44ADA" in column 3.
                ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44ADA = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson>();
                for (i = 0; i <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44ADA", false) == 0)
                    {
                        var Chap194J = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson();
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        Chap194J.NameOfBusiness = c;
                        Chap194J.CodeADA = (sprNatureOfBusiness_Sheet1.Cells[i, 0].Text);
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        Chap194J.Description = c;
                        ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(Chap194J);
                    }
                }
            }
            // The 44ADA receipt figures are always written, like the 44AD ones.
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson();
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = (long)Math.Round(Conversion.Val(txtGTO44ADA.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverBank44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADAaccount.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADACash.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA = (long)Math.Round(Conversion.Val(txtGTO44ADAOther.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = (long)Math.Round(Conversion.Val(txt44ADA.Text));

            // 'JSON for 44AE
            if ((sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(txtPIncFrmHVehicles.Text) > 0))
            {
                // The 44AE nature list depends on the goods-vehicle income box being positive.
                ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44AE = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson>();
                for (i = 0; i <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AE", false) == 0)
                    {
                        var natOfBusiness44AEJSON = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson();
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        natOfBusiness44AEJSON.NameOfBusiness = c;
                        natOfBusiness44AEJSON.CodeAE = (sprNatureOfBusiness_Sheet1.Cells[i, 0].Text);
                        c = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        natOfBusiness44AEJSON.Description = c;
                        ITR4Main.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(natOfBusiness44AEJSON);
                    }
                }
            }
            // The vehicle grid is copied whenever it has rows, independently of the 44AE list
            // condition. Column 0 is the registration, 1 the owned/leased/hired value, 2 the
            // tonnage, 3 the holding period and 4 the income.
            if (spr44AE_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson>();
                for (i = 0; i <= spr44AE_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var description44AEJSON = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson();
                    description44AEJSON.RegNumberGoodsCarriage = spr44AE_Sheet1.Cells[i, 0].Text;
                    description44AEJSON.OwnedLeasedHiredFlag = Conversions.ToString(spr44AE_Sheet1.Cells[i, 1].Value);
                    description44AEJSON.TonnageCapacity = (long)Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 2].Value));
                    description44AEJSON.HoldingPeriod = (long)Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 3].Value));
                    description44AEJSON.PresumptiveIncome = (long)Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 4].Value));
                    ITR4Main.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(description44AEJSON);
                }
            }
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson();
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = (long)Math.Round(Conversion.Val(txtPIncFrmHVehicles.Text));
            // Salary and interest paid by the firm are added only when the status is exactly
            // "Firm". The presumptive total and the business income are always written.
            if (Operators.CompareString(cboStatus.Text, "Firm", false) == 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = (long)Math.Round(Conversion.Val(txtSalaryInterestPaid.Text));
            }
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = (long)Math.Round(Conversion.Val(txtTotal44AE.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = (long)Math.Round(Conversion.Val(txtTotalBP.Text));

            // 'Json for 44AE completed-------
            // 'JSON For Turnover Details
            if (sprGST_Sheet1.NonEmptyRowCount > 0)
            {
                // GST turnover rows are column 0 for the number and column 1 for the amount. The
                // total is copied from txtGSTTot, and only when the grid has rows.
                ITR4Main.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson>();
                for (i = 0; i <= sprGST_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var turnoverJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson();
                    turnoverJson.GSTINNo = sprGST_Sheet1.Cells[i, 0].Text;
                    turnoverJson.AmtTurnGrossRcptGSTIN = (long)Math.Round(Conversion.Val(sprGST_Sheet1.Cells[i, 1].Value));
                    ITR4Main.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(turnoverJson);
                }
                ITR4Main.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = (long)Math.Round(Conversion.Val(txtGSTTot.Text));
            }
            // 'Json for Balancesheet of FP
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = new BriteRex.API21.ITR4U_25MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson();
            if (Conversion.Val(txtFinPartner.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = (long)Math.Round(Conversion.Val(txtFinPartner.Text));
            }
            if (Conversion.Val(txtFinSecured.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = (long)Math.Round(Conversion.Val(txtFinSecured.Text));
            }
            if (Conversion.Val(txtFinUnsecured.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = (long)Math.Round(Conversion.Val(txtFinUnsecured.Text));
            }
            if (Conversion.Val(txtFinAdvance.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = (long)Math.Round(Conversion.Val(txtFinAdvance.Text));
            }
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = (long)Math.Round(Conversion.Val(txtFinSundryCre.Text));
            if (Conversion.Val(txtFinLia.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = (long)Math.Round(Conversion.Val(txtFinLia.Text));
            }
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = (long)Math.Round(Conversion.Val(txtFinTotCapi.Text));
            if (Conversion.Val(txtFinFixed.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = (long)Math.Round(Conversion.Val(txtFinFixed.Text));
            }
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = (long)Math.Round(Conversion.Val(txtFinInventory.Text));
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = (long)Math.Round(Conversion.Val(txtFinDebtors.Text));
            if (Conversion.Val(txtFinBankBalance.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = (long)Math.Round(Conversion.Val(txtFinBankBalance.Text));
            }
            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = (long)Math.Round(Conversion.Val(txtFinCash.Text));
            if (Conversion.Val(txtFinLoans.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = (long)Math.Round(Conversion.Val(txtFinLoans.Text));
            }
            if (Conversion.Val(txtFinOtherAsset.Text) != 0)
            {
                ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = (long)Math.Round(Conversion.Val(txtFinOtherAsset.Text));
            }

            ITR4Main.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = (long)Math.Round(Conversion.Val(txtFinTotAsset.Text));

            // 'Advance Tax JSON
            if (sprTaxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                // The advance and self-assessment payment schedule is emitted only when the
                // payment grid has rows. Column 1 is the BSR code, 2 the date, 3 the challan
                // serial and 4 the amount.
                ITR4Main.ITR.ITR4.ScheduleIT = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleitJson();
                ITR4Main.ITR.ITR4.ScheduleIT.TaxPayment = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon>();
                for (i = 0; i <= sprTaxPayment_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var AdvTaxpaymentsJSon = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon();
                    // The payment type in column 0 is copied only when blnSaveReturn is true. On
                    // the other path it stays unassigned.
                    if ((blnSaveReturn))
                    {
                        AdvTaxpaymentsJSon.PaymentType = sprTaxPayment_Sheet1.Cells[i, 0].Text;
                    }
                    AdvTaxpaymentsJSon.BSRCode = sprTaxPayment_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprTaxPayment_Sheet1.Cells[i, 2].Text))
                    {
                        AdvTaxpaymentsJSon.DateDep = Strings.Format(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    }
                    // An empty challan serial becomes 0. Otherwise the cell text goes through
                    // ToLong, which throws for text that is not a whole number.
                    AdvTaxpaymentsJSon.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf(Operators.CompareString(sprTaxPayment_Sheet1.Cells[i, 3].Text, "", false) == 0, 0, sprTaxPayment_Sheet1.Cells[i, 3].Text));
                    AdvTaxpaymentsJSon.Amt = (long)Math.Round(Conversion.Val(sprTaxPayment_Sheet1.Cells[i, 4].Value));
                    ITR4Main.ITR.ITR4.ScheduleIT.TaxPayment.Add(AdvTaxpaymentsJSon);
                }
                ITR4Main.ITR.ITR4.ScheduleIT.TotalTaxPayments = (long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text));
            }

            // 'JSON For TCS
            if (sprTCS_Sheet1.NonEmptyRowCount > 0)
            {
                // TCS rows carry the collector TAN and name in columns 0 and 1. Columns 2 to 4
                // hold the statement amount, the total collected and the amount claimed this year.
                ITR4Main.ITR.ITR4.ScheduleTCS = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduletcsJson();
                ITR4Main.ITR.ITR4.ScheduleTCS.TCS = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduletcsJson.TCSJson>();
                for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var TCSJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ScheduletcsJson.TCSJson();
                    TCSJson.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR4U_25MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    TCSJson.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                    TCSJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                    TCSJson.Amtfrom26AS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 2].Value));
                    TCSJson.TotalTCS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                    TCSJson.AmtTCSClaimedThisYear = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                    ITR4Main.ITR.ITR4.ScheduleTCS.TCS.Add(TCSJson);
                }
                ITR4Main.ITR.ITR4.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTCSTotAmtClaimed.Text));
            }

            // 'JSON for TDS On Salary
            if (sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0)
            {
                // TDS on salary rows carry the employer TAN and name, the chargeable salary in
                // column 2 and the tax deducted in column 3. The total is copied from
                // txtTotTaxDeductedFrmSal.
                ITR4Main.ITR.ITR4.TDSonSalaries = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonsalariesJson();
                ITR4Main.ITR.ITR4.TDSonSalaries.TDSonSalary = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson>();
                for (i = 0; i <= sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var TDSonSalaryJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson();
                    TDSonSalaryJson.EmployerOrDeductorOrCollectDetl = new BriteRex.API21.ITR4U_25MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.TAN = sprTDSOnSalary_Sheet1.Cells[i, 0].Text;
                    TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDSOnSalary_Sheet1.Cells[i, 1].Text;
                    TDSonSalaryJson.IncChrgSal = (long)Math.Round(Conversion.Val(sprTDSOnSalary_Sheet1.Cells[i, 2].Value));
                    TDSonSalaryJson.TotalTDSSal = (long)Math.Round(Conversion.Val(sprTDSOnSalary_Sheet1.Cells[i, 3].Value));
                    ITR4Main.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(TDSonSalaryJson);
                }
                ITR4Main.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = (long)Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text));
            }

            // 'JSON For TDS On Other Than Salary

            if (sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0)
            {
                // TDS on other income uses columns 0 to 8: TAN, year, brought-forward amount,
                // deducted, claimed, gross, head of income, carried forward and section.
                ITR4Main.ITR.ITR4.TDSonOthThanSals = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonoththansalsJson();
                ITR4Main.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson>();
                for (i = 0; i <= sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var TDSonOthThanSalDtlsJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson();
                    TDSonOthThanSalDtlsJson.TANOfDeductor = sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text;
                    // The deduction year and brought-forward amount are written only when the
                    // brought-forward cell is non-zero. Otherwise both stay unassigned.
                    if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Value) != 0)
                    {
                        TDSonOthThanSalDtlsJson.DeductedYr = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[i, 1].Value);
                        TDSonOthThanSalDtlsJson.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Value));
                    }
                    TDSonOthThanSalDtlsJson.TDSDeducted = (long)Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 3].Value));
                    TDSonOthThanSalDtlsJson.TDSClaimed = (long)Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 4].Value));
                    TDSonOthThanSalDtlsJson.GrossAmount = (long)Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value));
                    TDSonOthThanSalDtlsJson.HeadOfIncome = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Value);
                    TDSonOthThanSalDtlsJson.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 7].Value));
                    TDSonOthThanSalDtlsJson.TDSSection = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[i, 8].Value);
                    ITR4Main.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(TDSonOthThanSalDtlsJson);
                }
                ITR4Main.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text));
            }

            // 'JSON for TDS26QC
            if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
            {
                // The 26QC rows add the tenant's PAN and an optional Aadhaar, shifting the
                // remaining columns one to the right compared with the other-income TDS grid.
                ITR4Main.ITR.ITR4.ScheduleTDS3Dtls = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Scheduletds3dtlsJson();
                ITR4Main.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson>();

                for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var TDS3DetailsJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson();
                    TDS3DetailsJson.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                    if (sprTDS26QC_Sheet1.Cells[i, 1].Text != "")
                    {
                        TDS3DetailsJson.AadhaarofTenant = TPITRMod1.TrimSpaces(sprTDS26QC_Sheet1.Cells[i, 1].Text);
                    }
                    // The year and brought-forward amount follow the same non-zero rule, here on
                    // column 3, with the year taken from column 2.
                    if (Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value) != 0)
                    {
                        TDS3DetailsJson.DeductedYr = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 2].Value);
                        TDS3DetailsJson.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value));
                    }
                    TDS3DetailsJson.TDSDeducted = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 4].Value));
                    TDS3DetailsJson.TDSClaimed = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 5].Value));
                    TDS3DetailsJson.GrossAmount = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 6].Value));
                    TDS3DetailsJson.HeadOfIncome = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 7].Value);
                    TDS3DetailsJson.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 8].Value));
                    TDS3DetailsJson.TDSSection = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 9].Value);
                    ITR4Main.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(TDS3DetailsJson);
                }
                ITR4Main.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = (long)Math.Round(Conversion.Val(txtTDS26QC.Text));
            }

            // 'ITR-U JSON
            // 'JSON for Part A - General Info
            ITR4Main.ITR.ITR4.PartA_139_8A = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson();
            // Part A of the updated return starts with identity fields taken from the
            // updated-return tab's own controls, not from the personal details above. PAN and
            // Aadhaar are copied untrimmed.
            ITR4Main.ITR.ITR4.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR4Main.ITR.ITR4.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            ITR4Main.ITR.ITR4.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
            if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
            {
                ITR4Main.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            }
            ITR4Main.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;

            // Left(…, 4) gives the same four-character year as the Mid call used for the form
            // header.
            ITR4Main.ITR.ITR4.PartA_139_8A.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            // The previously-filed flag is "Y" only for an exact "Yes".
            ITR4Main.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Splitting an empty combo returns one empty element, so an empty selection writes "".
            // Otherwise the text before the first hyphen is written.
            ITR4Main.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            // The earlier-return details are added only when that combo has text. The original
            // filing date is written only when it parses.
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR4Main.ITR.ITR4.PartA_139_8A.Applicable_139_8A = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.Applicable_139_8AJson();
                ITR4Main.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR4Main.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR4Main.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }
            // The laid-out flag is "Y" for an exact "Yes" and "N" for any other text.
            ITR4Main.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));

            // 'JSON Part A - Updated Income Details and Tax

            ITR4Main.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc = "ITR4";
            // ITRFormUpdatingInc, set just above, is always the literal "ITR4". Reasons are added
            // only when their grid has rows, one per row from column 0.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.PartA_139_8A.UpdatingInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson();
                ITR4Main.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                for (i = 0; i <= sprITRUReasons_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var ITRUUpdateReasonsJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    ITRUUpdateReasonsJson.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR4Main.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(ITRUUpdateReasonsJson);
                }
            }
            // The period choice is stored as the text before its first hyphen. An empty combo
            // gives "".
            ITR4Main.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            // The carry-forward block appears when the credit combo has text or the year grid has
            // rows, and | evaluates both. Its flag is "Y" only for an exact "Yes".
            if ((Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0) | (sprITRUReturn_Sheet1.NonEmptyRowCount > 0))
            {
                ITR4Main.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR4Main.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                // Each year row copies column 0 (year), column 1 (flag) and column 2 (return type)
                // as text.
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR4Main.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR4Main.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    for (i = 0; i <= sprITRUReturn_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var ITRUUnabsorbedJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        ITRUUnabsorbedJson.UnabsorbedDepreciationYear = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 0].Value);
                        ITRUUnabsorbedJson.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        ITRUUnabsorbedJson.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR4Main.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(ITRUUnabsorbedJson);
                    }
                }
            }

            // 'JSON for Part-B_ATI
            ITR4Main.ITR.ITR4.PartB_ATI = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson();
            // Part B head-of-income figures and all later Part B amounts are always written, taken
            // from the updated-return tab's calculated boxes.
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.HeadOfIncJson();
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries = (long)Math.Round(Conversion.Val(txtITRUSal.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP = (long)Math.Round(Conversion.Val(txtITRUHP.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP = (long)Math.Round(Conversion.Val(txtITRUBP.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG = (long)Math.Round(Conversion.Val(txtITRUCG.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS = (long)Math.Round(Conversion.Val(txtITRUOS.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.HeadOfInc.Total = (long)Math.Round(Conversion.Val(txtITRUTotHead.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.LatestTotInc = (long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.UpdatedTotInc = (long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.AmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.AmtRefundable = (long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.LastAmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.Refund = (long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.TotRefund = (long)Math.Round(Conversion.Val(txtITRURefundIssue.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.FeeIncUS234F = (long)Math.Round(Conversion.Val(txtITRU234F.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.RegAssessementTAX = (long)Math.Round(Conversion.Val(txtITRURegularSA.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.AggrLiabilityRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.AddtnlIncTax = (long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.NetPayable = (long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.TaxUS140B = (long)Math.Round(Conversion.Val(txtITRUTax140B.Text));
            ITR4Main.ITR.ITR4.PartB_ATI.TaxDue10_11 = (long)Math.Round(Conversion.Val(txtITRUTaxDue.Text));
            // The first tax-payment table is added only when its grid has rows. Its total comes
            // from txtITRU140B.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT1 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json();
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson>();
                for (i = 0; i <= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var ITRUTaxPaymentJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson();
                    // The serial number counts from 1: i = 0 gives slno 1.
                    ITRUTaxPaymentJson.slno = Conversions.ToLong((i + 1).ToString());
                    // An empty BSR cell gives the integer 0, which ToString turns into "0". A
                    // filled cell is copied as its text.
                    ITRUTaxPaymentJson.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        ITRUTaxPaymentJson.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    // The challan serial and amount go straight through Conversions.ToLong on the
                    // cell value. A null cell becomes 0, but text that is not a whole number
                    // throws.
                    ITRUTaxPaymentJson.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    ITRUTaxPaymentJson.Amt = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 3].Value);
                    ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(ITRUTaxPaymentJson);
                }
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT1.Total = (long)Math.Round(Conversion.Val(txtITRU140B.Text));
            }
            // The second payment table follows the same rules from its own grid, with its total
            // from txtITRU140B2.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT2 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json();
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2 = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson>();
                for (i = 0; i <= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var ITRUTaxPaymentJson = new BriteRex.API21.ITR4U_25MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson();
                    ITRUTaxPaymentJson.slno = Conversions.ToLong((i + 1).ToString());
                    ITRUTaxPaymentJson.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        ITRUTaxPaymentJson.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    ITRUTaxPaymentJson.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    ITRUTaxPaymentJson.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(ITRUTaxPaymentJson);
                }
                ITR4Main.ITR.ITR4.PartB_ATI.ScheduleIT2.Total = (long)Math.Round(Conversion.Val(txtITRU140B2.Text));
            }
            ITR4Main.ITR.ITR4.PartB_ATI.ReleifUS89 = (long)Math.Round(Conversion.Val(txtITRURelifamt.Text));
            // Main Json - Ends here
            string infoJson = JsonConvert.SerializeObject(ITR4Main);
            // The whole tree is serialized in one JsonConvert.SerializeObject call with default
            // settings, and File.WriteAllText creates or overwrites streRF with that text.
            System.IO.File.WriteAllText(streRF, infoJson);

            // When not saving, the file just written is passed to TPITRMod1.ConvertJSONToString
            // together with 4, and ret stays null.
            if (!blnSaveReturn)
            {
                TPITRMod1.ConvertJSONToString(streRF, 4);
                blnSaveReturn = false;
            }
            else
            {
                // On the save path, nothing else is done with the file, and the method reports
                // success as the text "True".
                ret = Conversions.ToString(true);
            }

            return ret;
        }
    }
}
