/*
 * Builds a complete ITR-1 return as a tree of ITR1_25MainJson objects from the form's text boxes,
 * combo boxes and spreadsheet grids, serializes it with Newtonsoft.Json, and writes it to the path
 * passed to GenerateJson. The method works through the return section by section, from creation
 * info and personal details down to verification. Amounts are read with Val and rounded to whole
 * numbers. Optional sub-objects and lists are created only when their grid has rows or their total
 * box is positive, and are otherwise left unset. Totals and tax figures are copied from the form's
 * own boxes, not recalculated here. The form fields blnSaveReturn and blnNewTaxRegime decide which
 * parts are written and what happens after the file is saved, and any exception is logged through
 * ClsError.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Reads every relevant control on the form, writes the resulting JSON to streRF, and
        /// overwrites any file already at that path. It returns true only when blnSaveReturn is set
        /// and the write has finished. On the other path it hands the file to
        /// TPITRMod1.ConvertJSONToString and then returns false. Any exception is caught, logged
        /// and reported, and also ends in false.
        /// </summary>
        private bool GenerateJson(string streRF)
        {
            // Starts as false, so every exit except the blnSaveReturn branch reports false,
            // including the exit through the catch block.
            bool functionReturnValue = false;
            try
            {
                // The path is stored in filePath before any control is read. The field therefore
                // holds the new path even when a later step throws and no file is written.
                filePath = streRF;
                // Only the root and the ITR1 container are created here. Every other section
                // object is created just before it is filled, and many only under a condition.
                // When a condition fails, those properties stay at their default values rather
                // than being set to empty objects.
                var objjsondetails = new ITR1_25MainJson();
                objjsondetails.ITR = new ITR1_25MainJson.ITRJson();
                objjsondetails.ITR.ITR1 = new ITR1_25MainJson.ITRJson.ITR1Json();

                // 1. Creation Info
                objjsondetails.ITR.ITR1.CreationInfo = new ITR1_25MainJson.ITRJson.CreationinfoJson();
                // Records the product version of the running application at call time, so the JSON
                // names whichever build produced it.
                objjsondetails.ITR.ITR1.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
                // The same TPITRMod1.strSWID value fills both creator fields below.
                objjsondetails.ITR.ITR1.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
                objjsondetails.ITR.ITR1.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
                // Stamps the creation date from the local clock in the "yyyy-MM-dd" pattern. The
                // value is the machine's current day, not a date taken from the form.
                objjsondetails.ITR.ITR1.CreationInfo.JSONCreationDate = Strings.Format(DateTime.Now, "yyyy-MM-dd");
                // The city is trimmed before the emptiness test. A box holding only spaces counts
                // as empty, and IntermediaryCity is then left unset rather than written as blank.
                if ("" != Strings.Trim(txtIntermediaryCity.Text))
                {
                    objjsondetails.ITR.ITR1.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
                }
                // Digest is the literal "-" and is not derived from any other field written here.
                objjsondetails.ITR.ITR1.CreationInfo.Digest = "-";

                // 2.Form_ITR1
                objjsondetails.ITR.ITR1.Form_ITR1 = new ITR1_25MainJson.ITRJson.Form_ITR1Json();
                // The form name and description are fixed literals and do not depend on any
                // control.
                objjsondetails.ITR.ITR1.Form_ITR1.FormName = "ITR-1";
                objjsondetails.ITR.ITR1.Form_ITR1.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
                // Keeps only the first four characters of TPITRMod1.strAY; for a value shaped
                // "NNNN-NN" that is the leading "NNNN". Strings.Mid does not throw on a shorter
                // string but returns whatever characters exist.
                objjsondetails.ITR.ITR1.Form_ITR1.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

                //3.Personal Info
                objjsondetails.ITR.ITR1.PersonalInfo = new ITR1_25MainJson.ITRJson.PersonalinfoJson();
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName = new ITR1_25MainJson.ITRJson.PersonalinfoJson.AssesseenameJson();
                // The three name parts are trimmed. PAN and the address lines that follow are
                // copied exactly as typed, including leading or trailing spaces.
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.PAN = txtPAN.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address = new ITR1_25MainJson.ITRJson.PersonalinfoJson.AddressJon();
                objjsondetails.ITR.ITR1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text;
                // This emptiness test is not trimmed. A second address line holding only spaces
                // still sets ResidenceName to those spaces, while an empty box leaves it unset.
                if ("" != txtAddress2.Text)
                    objjsondetails.ITR.ITR1.PersonalInfo.Address.ResidenceName = txtAddress2.Text;

                objjsondetails.ITR.ITR1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text;
                // The state name shown in the combo is turned into a code by
                // TPITRMod1.EncodeState. The country code is the fixed string "91" whatever state
                // is chosen.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.Address.CountryCode = "91";
                // Val only gates the PIN; ToInteger does the conversion. Val ignores blanks inside
                // digits, so "123 45" passes the test as 12345, but ToInteger rejects that text
                // and throws into the catch, and no file is written. A blank PIN is skipped.
                if (Conversion.Val(txtPIN.Text) > 0)
                    objjsondetails.ITR.ITR1.PersonalInfo.Address.PinCode = Conversions.ToInteger(txtPIN.Text);

                // The mobile country code is a fixed literal, converted from the string to the
                // integer 91.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
                // Val makes the mobile number forgiving: a blank box gives 0, blanks between
                // digits are skipped, and reading stops at the first non-digit. For example, "98
                // 76x" becomes 9876.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
                // The email address is passed through TPITRMod1.TrimSpaces before being written;
                // no other change is made here.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
                // DOB is written only when the masked text parses as a date under the current
                // culture's rules. An incomplete mask leaves DOB unset instead of writing an empty
                // string.
                if (Information.IsDate(mskDOB.Text))
                    objjsondetails.ITR.ITR1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");

                // The combo text is split on ':' and the trimmed second piece is used, so "A : B"
                // gives "B". With several colons, only the piece between the first two is kept.
                // Empty text writes "NA". Non-empty text without a colon leaves EmployerCategory
                // unset.
                if (cboEmployerCategory.Text.Contains(":"))
                {
                    string[] strEmpCat = cboEmployerCategory.Text.Split(':');
                    objjsondetails.ITR.ITR1.PersonalInfo.EmployerCategory = Strings.Trim(strEmpCat[1]);
                }
                else if ("" == cboEmployerCategory.Text)
                {
                    objjsondetails.ITR.ITR1.PersonalInfo.EmployerCategory = "NA";
                }
                // The Aadhaar number gets the same TrimSpaces treatment as the email and is
                // otherwise copied unchanged.
                objjsondetails.ITR.ITR1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);


                //4. FilingStatus
                objjsondetails.ITR.ITR1.FilingStatus = new ITR1_25MainJson.ITRJson.FilingstatusJson();
                // The return section is the text before the first '-', converted to an integer, so
                // "11-X" gives 11. An empty combo leaves ReturnFileSec unset. A leading part that
                // is not a number makes ToInteger throw into the catch.
                if ("" != cboReturnCode.Text)
                {
                    string[] strReturnSection = Strings.Split(cboReturnCode.Text, "-");
                    objjsondetails.ITR.ITR1.FilingStatus.ReturnFileSec = Conversions.ToInteger(strReturnSection[0]);
                }
                // Both flags are always written. Exactly "Yes" maps to "Y", and anything else,
                // including an empty combo or different capitalisation, maps to "N".
                objjsondetails.ITR.ITR1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf("Yes" == cboNewregmOUT.Text, "Y", "N"));
                objjsondetails.ITR.ITR1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(cboSevenProvo.Text == "Yes", "Y", "N"));
                // The seventh-proviso sub-flags, their amounts and the clause (iv) rows are
                // written only when this combo is "Yes". Otherwise they all stay unset, even if
                // the controls still hold earlier entries.
                if ("Yes" == cboSevenProvo.Text)
                {
                    // A "Yes" sets the flag to "Y" and reads the amount box. Any other answer
                    // writes only "N" and leaves the amount unset, so a figure left in the box is
                    // ignored.
                    if ("Yes" == cboTravelExpenses.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                        // Math.Round on a double rounds halves to the nearest even number, so 2.5
                        // becomes 2 and 3.5 becomes 4. Every Val-based amount in this method
                        // passes through the same rule before the cast to long.
                        objjsondetails.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                    }

                    // The electricity flag follows the same pattern as travel: the amount is read
                    // only when the answer is "Yes".
                    if ("Yes" == cboElectric.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                        objjsondetails.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                    }

                    // The clause (iv) flag is always written as "Y" or "N" inside this block. The
                    // detail rows below are added whenever the grid has data, whatever this flag
                    // says.
                    if ("Yes" == cboclauseiv7provisio139i.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "Y";
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "N";
                    }

                    // The details list exists only when the grid reports non-empty rows. Rows are
                    // read in order from 0 up to NonEmptyRowCount - 1, with the nature taken from
                    // column 0 and the amount from column 1.
                    if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls = new List<ITR1_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                        for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var clauseiv7provisio139iDtls = new ITR1_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                            clauseiv7provisio139iDtls.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                            clauseiv7provisio139iDtls.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iDtls);
                        }
                    }
                }
                // The acknowledgement and notice numbers are copied as typed, even when empty.
                // Only the three dates below are guarded, each by an IsDate check.
                objjsondetails.ITR.ITR1.FilingStatus.ReceiptNo = txtAcknowNo.Text;
                objjsondetails.ITR.ITR1.FilingStatus.NoticeNo = txtNoticeNumber.Text;

                // Each date is written only when its text parses. It is then reformatted to
                // "yyyy-MM-dd", so the form's display format does not reach the JSON.
                if (Information.IsDate(txtRetDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");

                if (Information.IsDate(mskNoticeDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");

                // The filing due date comes from a combo box's text, which is parsed and
                // reformatted like the other dates.
                if (Information.IsDate(cboITRDueDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");

                // 5. ITR1_IncomeDeductions
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson();
                // Gross salary is rounded once, after the three raw values are added, so it can
                // differ from the sum of the three rounded fields below. For example, 100.4 +
                // 200.4 + 0.4 is 301.2 and is written as 301, while the parts round to 100, 200
                // and 0.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary = (long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Salary = (long)Math.Round(Conversion.Val(txtSal.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue = (long)Math.Round(Conversion.Val(txtSalPer.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary = (long)Math.Round(Conversion.Val(txtSalLieu.Text));

                // The 89A amount is always written. The per-country list is built only when the
                // box total is positive, and its size follows the grid's row count. A positive
                // total with an empty grid therefore gives an empty list, and grid rows are
                // skipped when the total is zero.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A = (long)Math.Round(Conversion.Val(txtSalNotified89A.Text));
                if (Conversion.Val(txtSalNotified89A.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson>();
                    for (i = 0; i <= sprSal89A_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Dtls89A = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson();
                        Dtls89A.NOT89ACountrycode = Conversions.ToString(sprSal89A_Sheet1.Cells[i, 0].Value);
                        Dtls89A.NOT89AAmount = (long)Math.Round(Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType.Add(Dtls89A);
                    }
                }

                // Income notified under other 89A countries is a single figure with no detail
                // list.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A = (long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text));

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10 = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon();
                // The total exempt allowance comes from its own box and is not checked against the
                // rows listed below it.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)Math.Round(Conversion.Val(txtSalAllow.Text));
                if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>();
                    for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var allwncUs10Details = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType();
                        // Rows whose column 0 text starts with "Sec" keep that cell's value as the
                        // nature code. Every other row, including one with a blank column 0,
                        // becomes "OTH" and takes its free-text description from column 1.
                        // StartsWith is case-sensitive, so "sec" falls into the OTH branch.
                        if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                        {
                            allwncUs10Details.SalNatureDesc = Conversions.ToString(sprSalAllowance_Sheet1.Cells[i, 0].Value);
                        }
                        else
                        {
                            allwncUs10Details.SalNatureDesc = "OTH";
                            allwncUs10Details.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                        }
                        // The amount always comes from column 2, whichever branch chose the
                        // nature.
                        allwncUs10Details.SalOthAmount = (long)Math.Round(Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(allwncUs10Details);
                    }
                }

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A = (long)Math.Round(Conversion.Val(txtIncreliefus89A.Text));
                // Net salary is copied from its box. Nothing here checks it against GrossSalary or
                // the exempt allowances.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.NetSalary = (long)Math.Round(Conversion.Val(txtSalNet.Text));

                // The same single rounding as gross salary applies. For example, 0.6 + 0.6 + 0.6
                // is 1.8 and is written as 2, while each part rounds to 1, so the three fields
                // below add to 3.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16 = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii = (long)Math.Round(Conversion.Val(txtSal16iiDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii = (long)Math.Round(Conversion.Val(txtSal16iiiDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal = (long)Math.Round(Conversion.Val(txtSalIncome.Text));

                // The house-property type is the first character of the combo text. The empty case
                // is handled first because Substring(0, 1) throws on an empty string.
                if ("" == cboHPType.Text)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }
                // Every house-property figure is copied from its own box. Annual value and the 30%
                // deduction are not recomputed from rent and municipal tax here.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived = (long)Math.Round(Conversion.Val(txtHPRent.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth = (long)Math.Round(Conversion.Val(txtHPMuncipal.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue = (long)Math.Round(Conversion.Val(txtHPAnnu.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction = (long)Math.Round(Conversion.Val(txtHP30.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable = (long)Math.Round(Conversion.Val(txtHpInterest.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP = (long)Math.Round(Conversion.Val(txtHouseIncome.Text));

                // The other-sources total comes from the box. The breakdown below is built only
                // from the grid and is never summed against this total.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc = (long)Math.Round(Conversion.Val(txtOtherIncome.Text));

                // OthersInc is created only when the grid has rows. With an empty grid it stays
                // unset and only IncomeOthSrc carries the figure.
                if (sprOS_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson();
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>();

                    for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson();

                        // Column 0 is compared with the codes using binary, case-sensitive
                        // comparison, because TextCompare is false. A "NOT89A" row keeps its code
                        // and gets a one-entry NOT89A list. Any code other than "OTH" is written
                        // as is. An "OTH" row takes its description from column 1.
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89A = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson>();

                            var objNOT89A = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson();

                            // The country cell is cut at the first '-' and trimmed, so "AB - Name"
                            // gives "AB". Without a dash, the whole text is used untrimmed.
                            if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                            {
                                objNOT89A.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                            }
                            else
                            {
                                objNOT89A.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                            }
                            // Column 2 feeds both this NOT89A amount and OthSrcOthAmount below, so
                            // a NOT89A row reports the same figure in both places.
                            objNOT89A.NOT89AAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89A.Add(objNOT89A);
                        }
                        else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                        }
                        else
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = "OTH";
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                        }
                        objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcOthAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));

                        // The row is added to the list before the dividend and NOT89A accrual
                        // parts below are attached to the same object.
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc);

                        // Dividend rows take their five period amounts from row 0, columns 1 to 5,
                        // of the accrual grid rather than from the current row. If several rows
                        // carry "DIV", each receives the same row-0 figures.
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson();
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson.DaterangeJSon();
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.DividendInc.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
                        }

                        // NOT89A rows take their five period amounts from row 1, columns 1 to 5,
                        // of the accrual grid. This repeats the earlier NOT89A test so the accrual
                        // part is set after the row is in the list.
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson();

                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson.DaterangeJSon();
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89AInc.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
                        }
                    }
                }

                // The 57(iia) deduction and the 89A relief for other sources are single figures
                // copied from their boxes.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDed57iia.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS = (long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));

                // Both gross total income figures are copied from the form, not derived from the
                // salary, house-property and other-source amounts above.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A = (long)Math.Round(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text));

                // The first pass over the deductions grid fills the claimed amounts from column 1.
                // The second pass further down reads the same rows again and fills the allowed
                // amounts from column 2. In both passes, a code found on two rows keeps the later
                // row's amount, and an unmatched code is ignored.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson();
                for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // Rows with an empty column 0 are skipped. Otherwise each row is compared with
                    // every section code in turn, and a match needs the exact text, including
                    // capitalisation.
                    if ("" != sprDeduction_Sheet1.Cells[i, 0].Text)
                    {
                        if ("80C" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                        // PRANNum is shared by the 80CCC, 80CCDEmployeeOrSE and 80CCD1B rows. It
                        // ends up holding column 3 of whichever of those rows comes last in the
                        // grid.
                        if ("80CCC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }
                        if ("80CCDEmployeeOrSE" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }
                        if ("80CCD1B" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }
                        if ("80CCDEmployer" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80D" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80DD" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80DDB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            // For 80DDB, column 3 holds a user-type text that
                            // TPITRMod1.get80DDBUserTypeInt turns into a number, and column 4
                            // holds the disease name. The meaning of column 3 depends on the
                            // section on each row.
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[i, 3].Text));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Conversions.ToString(sprDeduction_Sheet1.Cells[i, 4].Value);
                        }

                        if ("80E" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80EE" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80EEA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80EEB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80EEB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80G" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        // For 80GG, column 3 is read as the Form 10BA acknowledgement number
                        // instead of a PRAN or user type.
                        if ("80GG" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if ("80GGA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80GGC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80GGC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80U" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80TTA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80TTB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));

                        if ("80CCH" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                    }
                }
                // The claimed total is taken from txtDeduction and is not summed from the rows
                // matched above.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtDeduction.Text));

                // The second pass mirrors the first code for code, but reads only the column 2
                // amount. PRAN, user type, disease name and acknowledgement number are written
                // once, in the first pass.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.DeductundchapviaJson();
                for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if ("" != sprDeduction_Sheet1.Cells[i, 0].Text)
                    {
                        if ("80C" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80CCC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80CCDEmployeeOrSE" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80CCD1B" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80CCDEmployer" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80D" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80DD" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        // In this pass 80DDB contributes only its allowed amount; its user type
                        // and disease name were already set on the claimed-amounts object.
                        if ("80DDB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80E" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80EE" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80EEA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80EEB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80EEB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80G" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80GG" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80GGA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80GGC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80GGC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80U" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80TTA" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80TTB" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));

                        if ("80CCH" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                    }
                }
                // The allowed total comes from txtTotalDeduction, a different box from the claimed
                // total written earlier.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtTotalDeduction.Text));
                // Total income is copied from its box; it is not computed here as gross total
                // income minus allowed deductions.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome = (long)Math.Round(Conversion.Val(txtTotalIncome.Text));

                // The exempt-income block exists only when its grid has rows. Its total is written
                // inside the block, so with no rows ExemptIncAgriOthUs10 stays unset even if
                // txtExemptOth holds a figure.
                if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10 = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json();
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>();
                    for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var exemptIncAgriOthUs10Details = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson();

                        // A row keeps column 0 as its nature when the text starts with "Sec" or
                        // equals "Agriculture Income" exactly. Every other row becomes "OTH" with
                        // column 1 as its description. The non-short-circuit '|' means both tests
                        // always run.
                        if (sprExemptIncome_Sheet1.Cells[i, 0].Text.StartsWith("Sec") | "Agriculture Income" == sprExemptIncome_Sheet1.Cells[i, 0].Text)
                        {
                            exemptIncAgriOthUs10Details.NatureDesc = Conversions.ToString(sprExemptIncome_Sheet1.Cells[i, 0].Value);
                        }
                        else
                        {
                            exemptIncAgriOthUs10Details.NatureDesc = "OTH";
                            exemptIncAgriOthUs10Details.OthNatOfInc = sprExemptIncome_Sheet1.Cells[i, 1].Text;
                        }
                        exemptIncAgriOthUs10Details.OthAmount = (long)Math.Round(Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value));
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.Add(exemptIncAgriOthUs10Details);
                    }
                    // The exempt total comes from txtExemptOth, not from the row amounts.
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total = (long)Math.Round(Conversion.Val(txtExemptOth.Text));
                }

                // The 112A block is added when either the sale value or the cost is positive. A
                // figure in the gain box alone does not create it. When created, all three values
                // are copied from their boxes.
                if (Conversion.Val(txtCGSale.Text) > 0 | Conversion.Val(txtCGCost.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.LTCG112A = new ITR1_25MainJson.ITRJson.LTCG112AJSon();
                    objjsondetails.ITR.ITR1.LTCG112A.TotSaleCnsdrn = (long)Math.Round(Conversion.Val(txtCGSale.Text));
                    objjsondetails.ITR.ITR1.LTCG112A.TotCstAcqisn = (long)Math.Round(Conversion.Val(txtCGCost.Text));
                    objjsondetails.ITR.ITR1.LTCG112A.LongCap112A = (long)Math.Round(Conversion.Val(txtLTCG112A.Text));
                }

                // 6) ITR1_TaxComputation
                objjsondetails.ITR.ITR1.ITR1_TaxComputation = new ITR1_25MainJson.ITRJson.ITR1_TaxcomputationJSon();
                // Every tax-computation figure is copied from a box with no arithmetic. The form
                // must already show computed values when this runs, or the JSON carries whatever
                // the boxes hold.
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.Rebate87A = (long)Math.Round(Conversion.Val(txt87A.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate = (long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.EducationCess = (long)Math.Round(Conversion.Val(txtEducationCess.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability = (long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.Section89 = (long)Math.Round(Conversion.Val(txtRelief89.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability = (long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay = (long)Math.Round(Conversion.Val(txtTotIntrstPayable.Text));

                // The four interest and fee parts are copied from their own boxes. TotalIntrstPay
                // was written above from a separate box and is not summed from them.
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay = new ITR1_25MainJson.ITRJson.ITR1_TaxcomputationJSon.IntrstpayJson();
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A = (long)Math.Round(Conversion.Val(txtInterest234A.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B = (long)Math.Round(Conversion.Val(txtInterest234B.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C = (long)Math.Round(Conversion.Val(txtInterest234C.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F = (long)Math.Round(Conversion.Val(txtInterest234F.Text));

                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay = (long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text));

                // The taxes-paid figures are copied the same way. TotalTaxesPaid and BalTaxPayable
                // come from their own boxes, not from the four amounts above.
                objjsondetails.ITR.ITR1.TaxPaid = new ITR1_25MainJson.ITRJson.TaxpaidJSon();
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid = new ITR1_25MainJson.ITRJson.TaxpaidJSon.TaxespaidJson();
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax = (long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TDS = (long)Math.Round(Conversion.Val(txtTDSPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TCS = (long)Math.Round(Conversion.Val(txtTCSPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)Math.Round(Conversion.Val(txtSATaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.BalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayable.Text));

                // The refund object and its bank list are always created. When the bank grid has
                // no rows the list is present but empty.
                objjsondetails.ITR.ITR1.Refund = new ITR1_25MainJson.ITRJson.RefundJSon();
                objjsondetails.ITR.ITR1.Refund.RefundDue = (long)Math.Round(Conversion.Val(txtRefund.Text));
                objjsondetails.ITR.ITR1.Refund.BankAccountDtls = new ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson();
                objjsondetails.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>();
                // This loop walks the bank grid rows in order from 0 to NonEmptyRowCount - 1 with
                // its own counter c.
                for (int c = 0; c <= sprSchBA_Sheet1.NonEmptyRowCount - 1; c++)
                {
                    var objbankdtils = new ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson();
                    // The IFSC is converted to upper case with Strings.UCase. The bank name and
                    // account number are kept exactly as typed, and the account type comes from
                    // the cell's value.
                    objbankdtils.IFSCCode = Strings.UCase(sprSchBA_Sheet1.Cells[c, 0].Text);
                    objbankdtils.BankName = sprSchBA_Sheet1.Cells[c, 1].Text;
                    objbankdtils.BankAccountNo = sprSchBA_Sheet1.Cells[c, 2].Text;
                    objbankdtils.AccountType = Conversions.ToString(sprSchBA_Sheet1.Cells[c, 3].Value);
                    // UseForRefund is the string "true" or "false", not a Boolean. Only the exact
                    // text "Yes" in column 4 gives "true".
                    objbankdtils.UseForRefund = Conversions.ToString(Interaction.IIf("Yes" == sprSchBA_Sheet1.Cells[c, 4].Text, "true", "false"));
                    objjsondetails.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails.Add(objbankdtils);
                }

                // Schedule 80G exists only when total donations or the eligible total is positive.
                // Inside it, each of the four categories is added only when its own grid, A to D,
                // has rows.
                if (Conversion.Val(txtTotalDonat80G.Text) > 0 | Conversion.Val(txtTotEligibleDonat80G.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80G = new ITR1_25MainJson.ITRJson.Schedule80gJSon();

                    // All four donee grids share one column layout: 0 name, 1 address, 2 city, 3
                    // state name, 4 PIN, 5 PAN, 6 ARN, 7 cash amount, 8 other-mode amount, 9
                    // total, 10 eligible amount.
                    if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent = new ITR1_25MainJson.ITRJson.Schedule80gJSon.Don100percentJson();
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var Don100PercentDoneeWithPan = new ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            Don100PercentDoneeWithPan.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                            Don100PercentDoneeWithPan.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                            Don100PercentDoneeWithPan.ArnNbr = spr80GA_Sheet1.Cells[i, 6].Text;
                            Don100PercentDoneeWithPan.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                            Don100PercentDoneeWithPan.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                            Don100PercentDoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                            Don100PercentDoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                            // The PIN goes through Val, so a blank cell writes 0 rather than
                            // leaving PinCode unset. The 80GGA grid below handles a blank PIN
                            // differently.
                            Don100PercentDoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Value));
                            Don100PercentDoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                            Don100PercentDoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                            Don100PercentDoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                            Don100PercentDoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 10].Value));
                            objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Add(Don100PercentDoneeWithPan);
                        }
                        // The category totals are taken from the A boxes and are not summed from
                        // the rows just added.
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                    }

                    // Category B uses the same row layout as category A, with its totals taken
                    // from the B boxes.
                    if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd = new ITR1_25MainJson.ITRJson.Schedule80gJSon.Don50percentnoapprreqdJson();
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var Don50PercentNpDoneeWithPan = new ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            Don50PercentNpDoneeWithPan.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
                            Don50PercentNpDoneeWithPan.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                            Don50PercentNpDoneeWithPan.ArnNbr = spr80GB_Sheet1.Cells[i, 6].Text;
                            Don50PercentNpDoneeWithPan.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                            Don50PercentNpDoneeWithPan.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                            Don50PercentNpDoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                            Don50PercentNpDoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                            Don50PercentNpDoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Value));
                            Don50PercentNpDoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                            Don50PercentNpDoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                            Don50PercentNpDoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                            Don50PercentNpDoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 10].Value));
                            objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(Don50PercentNpDoneeWithPan);
                        }
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                    }

                    // Category C uses the same layout, with its totals from the C boxes.
                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd = new ITR1_25MainJson.ITRJson.Schedule80gJSon.Don100percentapprreqdJson();
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                        {
                            for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                var Don100PcntApprReqdDoneeWithPan = new ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don100PcntApprReqdDoneeWithPan.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                                Don100PcntApprReqdDoneeWithPan.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                                Don100PcntApprReqdDoneeWithPan.ArnNbr = spr80GC_Sheet1.Cells[i, 6].Text;
                                Don100PcntApprReqdDoneeWithPan.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                                Don100PcntApprReqdDoneeWithPan.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                                Don100PcntApprReqdDoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                                Don100PcntApprReqdDoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                                Don100PcntApprReqdDoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Value));
                                Don100PcntApprReqdDoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                                Don100PcntApprReqdDoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                                Don100PcntApprReqdDoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                                Don100PcntApprReqdDoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 10].Value));
                                objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(Don100PcntApprReqdDoneeWithPan);
                            }
                        }
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                    }


                    // Category D uses the same layout, with its totals from the D boxes.
                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd = new ITR1_25MainJson.ITRJson.Schedule80gJSon.Don50percentapprreqdJson();
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                        {
                            for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                var Don50PcntApprReqdDoneeWithPan = new ITR1_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don50PcntApprReqdDoneeWithPan.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                                Don50PcntApprReqdDoneeWithPan.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                                Don50PcntApprReqdDoneeWithPan.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                                Don50PcntApprReqdDoneeWithPan.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                                Don50PcntApprReqdDoneeWithPan.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                                Don50PcntApprReqdDoneeWithPan.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                                Don50PcntApprReqdDoneeWithPan.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                                Don50PcntApprReqdDoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Value));
                                Don50PcntApprReqdDoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                                Don50PcntApprReqdDoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                                Don50PcntApprReqdDoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                                Don50PcntApprReqdDoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                                objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Don50PcntApprReqdDoneeWithPan);
                            }
                        }
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                    }

                    // The overall 80G totals are written whenever the schedule exists, even if
                    // none of the four grids had rows.
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text));
                }

                // Unlike 80G, the 80GGA schedule is always created. Its totals are written even
                // with an empty grid, so the schedule appears with zero or copied box values.
                objjsondetails.ITR.ITR1.Schedule80GGA = new ITR1_25MainJson.ITRJson.Schedule80ggaJSon();

                if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR1_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>();

                    for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var DonationDtlsSciRsrchRuralDev = new ITR1_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson();

                        // The 80GGA grid has its own layout: 0 clause, 1 donee name, 2 address, 3
                        // city, 4 state, 5 PIN, 6 PAN, 7 cash, 8 other mode, 9 total, 10 eligible
                        // amount, 11 cash donation date.
                        DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                        DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                        DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                        // The PIN is written only when the trimmed cell text is non-empty, so a
                        // blank cell leaves PinCode unset instead of writing 0.
                        if ("" != Strings.Trim(spr80GGA_Sheet1.Cells[i, 5].Text))
                        {
                            DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text));
                        }
                        DonationDtlsSciRsrchRuralDev.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                        DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                        // The cash date is read from column 11 and written only when it parses as
                        // a date.
                        if (Information.IsDate(spr80GGA_Sheet1.Cells[i, 11].Text))
                        {
                            DonationDtlsSciRsrchRuralDev.DonationAmtCashDate = Strings.Format(Conversions.ToDate(spr80GGA_Sheet1.Cells[i, 11].Text), "yyyy-MM-dd");
                        }
                        DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                        DonationDtlsSciRsrchRuralDev.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                        DonationDtlsSciRsrchRuralDev.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                        objjsondetails.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDtlsSciRsrchRuralDev);
                    }
                }
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));


                // Schedule 80D and its main block are always created. Every amount in the block is
                // written, blank boxes becoming 0.
                objjsondetails.ITR.ITR1.Schedule80D = new ITR1_25MainJson.ITRJson.Schedule80dJSon();

                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();

                // Exactly "Yes" gives "Y" and exactly "No" gives "N". Any other text, including an
                // empty combo, gives "S".
                if ("Yes" == cboSeniorCitizenFlag.Text)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if ("No" == cboSeniorCitizenFlag.Text)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Conversion.Val(txtSelfAndFamily.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
                // The parents' flag uses the same mapping, except that the fallback for any other
                // text is "P".
                if ("Yes" == cboParentsSeniorCitizenFlag.Text)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if ("No" == cboParentsSeniorCitizenFlag.Text)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Conversion.Val(txtParents.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));

                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));

                // Each of the four insurer lists is built only when its premium box is positive:
                // self and family (grid 1a), self and family senior (1b), parents (2a), and
                // parents senior (2b). TotalPayments is the box value, not the sum of the rows.
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamHIDtlsJson();
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    // Columns are 0 insurer, 1 policy number and 2 amount, the amount being read
                    // from the cell text through Val. This loop and the one for grid 2b declare
                    // their own counter.
                    for (var i = 0; i <= Conversions.ToInteger(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        var Sch80DInsDtlsSelfFamJSon = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        Sch80DInsDtlsSelfFamJSon.InsurerName = spr80DHealthIns1a_Sheet1.Cells[i, 0].Text;
                        Sch80DInsDtlsSelfFamJSon.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[i, 1].Text;
                        Sch80DInsDtlsSelfFamJSon.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text));
                        objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(Sch80DInsDtlsSelfFamJSon);
                    }

                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                }
                // This block for grid 1b follows the same rules as the self and family block
                // above.
                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    for (int i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Sch80DInsDtlsSelfFamSrCtznJSon = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        Sch80DInsDtlsSelfFamSrCtznJSon.InsurerName = spr80DHealthIns1b_Sheet1.Cells[i, 0].Text;
                        Sch80DInsDtlsSelfFamSrCtznJSon.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[i, 1].Text;
                        Sch80DInsDtlsSelfFamSrCtznJSon.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text));
                        objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtlsSelfFamSrCtznJSon);
                    }
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                }

                if (Conversion.Val(txtHlthInsPremParents.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsHIDtlsJson();
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    for (int i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Sch80DInsDtlsParentsSelfFamJSon = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        Sch80DInsDtlsParentsSelfFamJSon.InsurerName = spr80DHealthIns2a_Sheet1.Cells[i, 0].Text;
                        Sch80DInsDtlsParentsSelfFamJSon.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[i, 1].Text;
                        Sch80DInsDtlsParentsSelfFamJSon.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text));
                        objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(Sch80DInsDtlsParentsSelfFamJSon);
                    }
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                }
                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsSrCtznHIDtlsJson();
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();


                    for (var i = 0; i <= Conversions.ToInteger(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        var Sch80DInsDtlsParentsSelfFamSrCtznJSon = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        Sch80DInsDtlsParentsSelfFamSrCtznJSon.InsurerName = spr80DHealthIns2b_Sheet1.Cells[i, 0].Text;
                        Sch80DInsDtlsParentsSelfFamSrCtznJSon.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[i, 1].Text;
                        Sch80DInsDtlsParentsSelfFamSrCtznJSon.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text));
                        objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtlsParentsSelfFamSrCtznJSon);
                    }
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                }
                // Schedule 80DD is a single object rather than a list. Each row overwrites the
                // same properties, so with several rows only the last row's values remain. The
                // columns are nature, amount, dependent type, PAN, Aadhaar, disability type, Form
                // 10IA acknowledgement and UDID.
                if (spr80DD_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80DD = new ITR1_25MainJson.ITRJson.Schedule80DDJSon();
                    for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        objjsondetails.ITR.ITR1.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                        objjsondetails.ITR.ITR1.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val(spr80DD_Sheet1.Cells[i, 1].Value));
                        objjsondetails.ITR.ITR1.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                        objjsondetails.ITR.ITR1.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                        objjsondetails.ITR.ITR1.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                        objjsondetails.ITR.ITR1.Schedule80DD.TypeOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 5].Value);
                        objjsondetails.ITR.ITR1.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                        objjsondetails.ITR.ITR1.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                    }
                }

                // Schedule 80U is also a single object, so the last grid row wins. Its five
                // columns are nature, amount, disability type, Form 10IA acknowledgement and UDID.
                if (spr80U_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80U = new ITR1_25MainJson.ITRJson.Schedule80UJSon();
                    for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        objjsondetails.ITR.ITR1.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                        objjsondetails.ITR.ITR1.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val(spr80U_Sheet1.Cells[i, 1].Value));
                        objjsondetails.ITR.ITR1.Schedule80U.TypeOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 2].Value);
                        objjsondetails.ITR.ITR1.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                        objjsondetails.ITR.ITR1.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                    }
                }

                // Schedule 80GGC exists only when its grid has rows; its totals come from the four
                // 80GGC boxes.
                if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80GGC = new ITR1_25MainJson.ITRJson.Schedule80GGCJSon();
                    objjsondetails.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails = new List<ITR1_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson>();
                    for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objii80gj = new ITR1_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson();
                        if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        {
                            objii80gj.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                        }
                        // The amounts are read from cell text through Val. The date is set only
                        // when it parses. The reference number and IFSC are copied as typed, and
                        // this IFSC is not upper-cased, unlike the one in the bank grid.
                        objii80gj.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                        objii80gj.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                        objii80gj.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                        objii80gj.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                        objii80gj.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                        objii80gj.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                        objjsondetails.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails.Add(objii80gj);
                    }
                    objjsondetails.ITR.ITR1.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                    objjsondetails.ITR.ITR1.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                    objjsondetails.ITR.ITR1.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                    objjsondetails.ITR.ITR1.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
                }

                // The 80E schedule depends on a positive total box rather than on the grid's row
                // count. The loan grids share a layout: 0 lender type, 1 institution, 2 account or
                // reference number, 3 loan date, 4 loan amount, 5 outstanding, 6 interest.
                if (Conversion.Val(txtTot80E.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80E = new ITR1_25MainJson.ITRJson.Schedule80EJSon();
                    objjsondetails.ITR.ITR1.Schedule80E.Schedule80EDtls = new List<ITR1_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                    for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Int80EDtls = new ITR1_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                        // The lender type is the cell value converted to a string and trimmed. The
                        // institution name and account number are trimmed too.
                        Int80EDtls.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value).Trim();
                        Int80EDtls.BankOrInstnName = sprInt80E_Sheet1.Cells[i, 1].Text.Trim();
                        Int80EDtls.LoanAccNoOfBankOrInstnRefNo = sprInt80E_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                        {
                            Int80EDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd");
                        }
                        Int80EDtls.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Text));
                        Int80EDtls.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Text));
                        Int80EDtls.Interest80E = (long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Text));
                        objjsondetails.ITR.ITR1.Schedule80E.Schedule80EDtls.Add(Int80EDtls);
                    }
                    objjsondetails.ITR.ITR1.Schedule80E.TotalInterest80E = (long)Math.Round(Conversion.Val(txtTot80E.Text));
                }
                // 80EE follows the 80E pattern exactly, with its own grid and total box.
                if (Conversion.Val(txtTot80EE.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80EE = new ITR1_25MainJson.ITRJson.Schedule80EEJson();
                    objjsondetails.ITR.ITR1.Schedule80EE.Schedule80EEDtls = new List<ITR1_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                    for (i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Int80EEDtls = new ITR1_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                        Int80EEDtls.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[i, 0].Value).Trim();
                        Int80EEDtls.BankOrInstnName = sprInt80EE_Sheet1.Cells[i, 1].Text.Trim();
                        Int80EEDtls.LoanAccNoOfBankOrInstnRefNo = sprInt80EE_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text))
                        {
                            Int80EEDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd");
                        }
                        Int80EEDtls.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Text));
                        Int80EEDtls.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Text));
                        Int80EEDtls.Interest80EE = (long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Text));
                        objjsondetails.ITR.ITR1.Schedule80EE.Schedule80EEDtls.Add(Int80EEDtls);
                    }
                    objjsondetails.ITR.ITR1.Schedule80EE.TotalInterest80EE = (long)Math.Round(Conversion.Val(txtTot80EE.Text));
                }
                if (Conversion.Val(txtTot80EEA.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80EEA = new ITR1_25MainJson.ITRJson.Schedule80EEAJSon();
                    objjsondetails.ITR.ITR1.Schedule80EEA.Schedule80EEADtls = new List<ITR1_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                    for (i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Int80EEADtls = new ITR1_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                        Int80EEADtls.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[i, 0].Value).Trim();
                        Int80EEADtls.BankOrInstnName = sprInt80EEA_Sheet1.Cells[i, 1].Text.Trim();
                        Int80EEADtls.LoanAccNoOfBankOrInstnRefNo = sprInt80EEA_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                        {
                            Int80EEADtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd");
                        }
                        Int80EEADtls.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Text));
                        Int80EEADtls.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Text));
                        Int80EEADtls.Interest80EEA = (long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Text));
                        objjsondetails.ITR.ITR1.Schedule80EEA.Schedule80EEADtls.Add(Int80EEADtls);
                    }
                    // 80EEA also writes the property's stamp-duty value from its own box,
                    // alongside the total interest.
                    objjsondetails.ITR.ITR1.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                    objjsondetails.ITR.ITR1.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
                }
                // 80EEB follows the same pattern and adds a vehicle registration number from
                // column 7.
                if (Conversion.Val(txtTot80EEB.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80EEB = new ITR1_25MainJson.ITRJson.Schedule80EEBJSon();
                    objjsondetails.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls = new List<ITR1_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                    for (i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Int80EEBDtls = new ITR1_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                        Int80EEBDtls.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[i, 0].Value).Trim();
                        Int80EEBDtls.BankOrInstnName = sprInt80EEB_Sheet1.Cells[i, 1].Text.Trim();
                        Int80EEBDtls.LoanAccNoOfBankOrInstnRefNo = sprInt80EEB_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                        {
                            Int80EEBDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd");
                        }
                        Int80EEBDtls.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Text));
                        Int80EEBDtls.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Text));
                        Int80EEBDtls.Interest80EEB = (long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Text));
                        Int80EEBDtls.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                        objjsondetails.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.Add(Int80EEBDtls);
                    }
                    objjsondetails.ITR.ITR1.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
                }

                // The 80C detail grid has two columns, 0 amount and 1 identification number. The
                // total comes from txtTot80C.
                if (spr80CDetails_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80C = new ITR1_25MainJson.ITRJson.Schedule80CJSon();
                    objjsondetails.ITR.ITR1.Schedule80C.Schedule80CDtls = new List<ITR1_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                    for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objjsondetails80CMain = new ITR1_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                        objjsondetails80CMain.Amount = (long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Text));
                        objjsondetails80CMain.IdentificationNo = spr80CDetails_Sheet1.Cells[i, 1].Text;
                        objjsondetails.ITR.ITR1.Schedule80C.Schedule80CDtls.Add(objjsondetails80CMain);
                    }
                    objjsondetails.ITR.ITR1.Schedule80C.TotalAmt = (long)Math.Round(Conversion.Val(txtTot80C.Text));
                }

                // The 24B grid uses the same seven-column loan layout as the 80E grids, and its
                // total comes from txttotHPInt.
                if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ScheduleUs24B = new ITR1_25MainJson.ITRJson.ScheduleUs24BJSon();
                    objjsondetails.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls = new List<ITR1_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
                    for (i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objjsondetails24B = new ITR1_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
                        objjsondetails24B.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[i, 0].Value);
                        objjsondetails24B.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[i, 1].Text);
                        objjsondetails24B.LoanAccNoOfBankOrInstnRefNo = sprHPInterest_Sheet1.Cells[i, 2].Text;
                        if (Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                        {
                            objjsondetails24B.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                        }
                        // Unlike Val, Conversions.ToLong throws on an empty or non-numeric cell. A
                        // blank loan amount, outstanding or interest cell here sends the method
                        // into the catch, and no file is written.
                        objjsondetails24B.TotalLoanAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 4].Text);
                        objjsondetails24B.LoanOutstndngAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 5].Text);
                        objjsondetails24B.InterestUs24B = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 6].Text);
                        objjsondetails.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls.Add(objjsondetails24B);
                    }
                    objjsondetails.ITR.ITR1.ScheduleUs24B.TotalInterestUs24B = (long)Math.Round(Conversion.Val(txttotHPInt.Text));
                }

                // The HRA schedule is written only when blnNewTaxRegime is false and the
                // place-of-work cell is non-empty. The non-short-circuit '&' evaluates both tests
                // every time.
                if (!blnNewTaxRegime & "" != sprHRACalculation_Sheet1.Cells[0, 1].Text)
                {
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A = new ITR1_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                    // Rows 0 to 8 of column 1 map in order to the nine properties written here.
                    // Only row 0 is read as a raw value; the rest go through Val.
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.BasicSalary = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value));
                }

                // Column layout: 0 TAN, 1 employer name, 2 income chargeable, 3 TDS. The total
                // comes from txtTotTaxDeductedFrmSal.
                if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.TDSonSalaries = new ITR1_25MainJson.ITRJson.TdsonsalariesJSon();
                    objjsondetails.ITR.ITR1.TDSonSalaries.TDSonSalary = new List<ITR1_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson>();
                    for (i = 0; i <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTDSonIncFrmSal = new ITR1_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson();
                        objTDSonIncFrmSal.EmployerOrDeductorOrCollectDetl = new ITR1_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        objTDSonIncFrmSal.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                        objTDSonIncFrmSal.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                        objTDSonIncFrmSal.IncChrgSal = (long)Math.Round(Conversion.Val(sprTDS16AB_Sheet1.Cells[i, 2].Value));
                        objTDSonIncFrmSal.TotalTDSSal = (long)Math.Round(Conversion.Val(sprTDS16AB_Sheet1.Cells[i, 3].Value));
                        objjsondetails.ITR.ITR1.TDSonSalaries.TDSonSalary.Add(objTDSonIncFrmSal);
                    }
                    objjsondetails.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries = (long)Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text));
                }

                // The grid for TDS other than salary has seven columns: 0 TAN, 1 name, 2 amount, 3
                // year, 4 TDS, 5 amount claimed, 6 section. The total comes from txtTotAmtClaimed.
                if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.TDSonOthThanSals = new ITR1_25MainJson.ITRJson.TdsonoththansalsJSon();
                    objjsondetails.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal = new List<ITR1_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson>();
                    for (i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTDSonotherinc = new ITR1_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson();
                        objTDSonotherinc.EmployerOrDeductorOrCollectDetl = new ITR1_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        objTDSonotherinc.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16A_Sheet1.Cells[i, 0].Text;
                        objTDSonotherinc.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16A_Sheet1.Cells[i, 1].Text;
                        objTDSonotherinc.AmtForTaxDeduct = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 2].Value));
                        // The year here is the raw cell value turned into a string, not passed
                        // through Val as in the two grids below.
                        objTDSonotherinc.DeductedYr = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 3].Value);
                        objTDSonotherinc.TotTDSOnAmtPaid = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 4].Value));
                        objTDSonotherinc.ClaimOutOfTotTDSOnAmtPaid = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value));
                        objTDSonotherinc.TDSSection = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 6].Value);
                        objjsondetails.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Add(objTDSonotherinc);
                    }
                    objjsondetails.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text));
                }

                // For this grid the total is written before the rows. The columns are 0 tenant
                // PAN, 1 Aadhaar, 2 name, 3 gross receipt, 4 year, 5 deducted, 6 claimed, 7
                // section.
                if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls = new ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon();
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details = (long)Math.Round(Conversion.Val(txtTDS26QC.Text));
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details = new List<ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>();

                    for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Tds3DetailsSchTDS3Dtls = new ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson();
                        Tds3DetailsSchTDS3Dtls.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                        Tds3DetailsSchTDS3Dtls.AadhaarofTenant = sprTDS26QC_Sheet1.Cells[i, 1].Text;
                        Tds3DetailsSchTDS3Dtls.NameOfTenant = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                        Tds3DetailsSchTDS3Dtls.GrsRcptToTaxDeduct = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value));
                        // The year goes through Val and then back to a string, so a cell holding 7
                        // gives "7" and a blank or non-numeric cell gives "0".
                        Tds3DetailsSchTDS3Dtls.DeductedYr = Conversions.ToString(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 4].Value));
                        Tds3DetailsSchTDS3Dtls.TDSDeducted = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 5].Value));
                        Tds3DetailsSchTDS3Dtls.TDSClaimed = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 6].Value));
                        Tds3DetailsSchTDS3Dtls.TDSSection = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 7].Value);
                        objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Add(Tds3DetailsSchTDS3Dtls);
                    }

                }

                // The TCS block exists only when its grid has rows. Its total comes from
                // txtTotalTCS and is written before the rows.
                if (sprTCS_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ScheduleTCS = new ITR1_25MainJson.ITRJson.ScheduletcsJSon();
                    objjsondetails.ITR.ITR1.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTotalTCS.Text));
                    objjsondetails.ITR.ITR1.ScheduleTCS.TCS = new List<ITR1_25MainJson.ITRJson.ScheduletcsJSon.TCSJson>();
                    for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTCSCol = new ITR1_25MainJson.ITRJson.ScheduletcsJSon.TCSJson();
                        objTCSCol.EmployerOrDeductorOrCollectDetl = new ITR1_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        objTCSCol.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                        objTCSCol.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                        objTCSCol.AmtTaxCollected = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 2].Value));
                        // The collection year uses the same Val-then-string conversion, so a blank
                        // cell writes "0".
                        objTCSCol.CollectedYr = Conversions.ToString(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                        objTCSCol.TotalTCS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                        objTCSCol.AmtTCSClaimedThisYear = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value));
                        objjsondetails.ITR.ITR1.ScheduleTCS.TCS.Add(objTCSCol);
                    }
                }

                // The tax-payment block exists only when its grid has rows. Its total comes from
                // txtTotAdvTxAmt rather than from the row amounts.
                if (sprTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.TaxPayments = new ITR1_25MainJson.ITRJson.TaxpaymentsJSon();
                    objjsondetails.ITR.ITR1.TaxPayments.TaxPayment = new List<ITR1_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>();
                    for (i = 0; i <= sprTxPayment_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTaxPay = new ITR1_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson();
                        // PaymentType is set only on the blnSaveReturn path, so the file handed to
                        // ConvertJSONToString has no payment type on its rows.
                        if (blnSaveReturn)
                            objTaxPay.PaymentType = sprTxPayment_Sheet1.Cells[i, 0].Text;
                        // An empty BSR cell makes IIf yield the integer 0, which ToString turns
                        // into "0". Otherwise the text is used as typed, without trimming.
                        objTaxPay.BSRCode = Conversions.ToString(Interaction.IIf("" == sprTxPayment_Sheet1.Cells[i, 1].Text, 0, sprTxPayment_Sheet1.Cells[i, 1].Text));
                        if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                        {
                            objTaxPay.DateDep = Strings.Format(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                        }
                        // An empty challan cell gives 0. Any other text goes to ToLong, which
                        // throws on non-numeric text and ends in the catch.
                        objTaxPay.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf("" == sprTxPayment_Sheet1.Cells[i, 3].Text, 0, sprTxPayment_Sheet1.Cells[i, 3].Text));
                        objTaxPay.Amt = (long)Math.Round(Conversion.Val(sprTxPayment_Sheet1.Cells[i, 4].Value));
                        objjsondetails.ITR.ITR1.TaxPayments.TaxPayment.Add(objTaxPay);
                    }
                    objjsondetails.ITR.ITR1.TaxPayments.TotalTaxPayments = (long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text));
                }

                objjsondetails.ITR.ITR1.Verification = new ITR1_25MainJson.ITRJson.VerificationJSon();
                objjsondetails.ITR.ITR1.Verification.Declaration = new ITR1_25MainJson.ITRJson.VerificationJSon.DeclarationJson();
                // The verification name, father's name and PAN are trimmed, unlike the PAN in
                // personal info, which is copied untrimmed.
                objjsondetails.ITR.ITR1.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
                objjsondetails.ITR.ITR1.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
                objjsondetails.ITR.ITR1.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
                // Capacity is the text before the first '-' and is not trimmed, so "S - Self"
                // gives "S " with its trailing space. Text without a dash gives an empty string.
                if (cboCapacity.Text.Contains("-"))
                {
                    objjsondetails.ITR.ITR1.Verification.Capacity = cboCapacity.Text.Split('-')[0];
                }
                else
                {
                    objjsondetails.ITR.ITR1.Verification.Capacity = "";
                }
                objjsondetails.ITR.ITR1.Verification.Place = Strings.Trim(txtFormPlace.Text);

                // The preparer block exists only when the ID box is non-empty, tested without
                // trimming. The ID is trimmed, the name is kept as typed, and the amount goes
                // through Val.
                if ("" != txtTRPIDNo.Text)
                {
                    objjsondetails.ITR.ITR1.TaxReturnPreparer = new ITR1_25MainJson.ITRJson.TaxreturnpreparerJSon();
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP = Strings.Trim(txtTRPIDNo.Text);
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.NameOfTRP = txtNameOfTRP.Text;
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov = (long)Math.Round(Conversion.Val(txtTRPAmount.Text));
                }

                // SerializeObject with no settings argument produces compact JSON. The whole tree
                // is built and held in memory as one string before anything touches the disk.
                string strJson = Newtonsoft.Json.JsonConvert.SerializeObject(objjsondetails);
                // File.WriteAllText creates or replaces streRF and writes UTF-8 without a
                // byte-order mark. The file exists on disk before either branch below runs.
                System.IO.File.WriteAllText(streRF, strJson);
                // The branches depend on blnSaveReturn. Without it, the written file is passed to
                // TPITRMod1.ConvertJSONToString with the argument 1, and the method goes on to
                // return false. With it, the method returns true at once.
                if (!blnSaveReturn)
                {
                    TPITRMod1.ConvertJSONToString(streRF, 1);
                }
                else
                {
                    functionReturnValue = true;
                    return functionReturnValue;
                }
                // Clears the local reference. This line is reached only on the path without
                // blnSaveReturn.
                objjsondetails = null;
            }
            catch (Exception excep)
            {
                // SetProjectError records the exception for the VB runtime's error state.
                // ClsError.LogError then receives the method label by reference, ReportErrors
                // runs, and ClearProjectError resets that state before the method returns false.
                ProjectData.SetProjectError(excep);
                string stForLog = "frmITR1 - GenerateJson()";
                ClsError.LogError(ref stForLog);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
            // Reached after the conversion path or after the catch, and functionReturnValue is
            // false on both.
            return functionReturnValue;
        }
    }
}
