/*
 * Builds an ITR-4 income-tax return as a JSON file from the values typed into this form's text
 * boxes, combo boxes and grid sheets, and writes it to the path it is given. One pass fills a
 * single ITR4_24MainJson object section by section: creation info, personal details, filing
 * status, income and deductions, tax computation, taxes paid, refund, the deduction schedules,
 * verification and the business schedule. Most amounts are copied from totals the form has already
 * worked out, not recomputed here. The shared flag blnSaveReturn controls whether the written file
 * is then passed to TPITRMod1.ConvertJSONToString and what the method returns.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Newtonsoft.Json;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.IO;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using BriteRex.API21;

    public partial class frmITR4_24 : Form
    {
        /// <summary>
        /// Serializes the whole form to streRF and returns the string "True" when blnSaveReturn is
        /// set. Otherwise it post-processes the file and returns null. The caller must set
        /// blnSaveReturn before calling: it changes both the return value and whether tax payment
        /// rows carry a PaymentType. Amounts go through Conversion.Val, so empty or non-numeric
        /// text becomes 0. They are then rounded with Math.Round, which rounds halves to the even
        /// neighbour, so 2.5 becomes 2 and 3.5 becomes 4. Dates are written as yyyy-MM-dd only when
        /// Information.IsDate accepts the text, and are left unset otherwise.
        /// </summary>
        private string GenerateJson(string streRF)
        {
            // Each pair of locals (...End, ...Row) drives one grid loop. End is NonEmptyRowCount -
            // 1, so a sheet with three filled rows is read at rows 0, 1 and 2. An empty sheet
            // gives -1, and that loop runs zero times. cellText and section hold the section code
            // of the current deduction row, and cellText is reused later for cleaned business
            // names.
            string cellText;
            string section;
            int sal89AEnd;
            int sal89ARow;
            int allowanceEnd;
            int allowanceRow;
            int osEnd;
            int osRow;
            int usrDeductionEnd;
            int usrDeductionRow;
            int deductionEnd;
            int deductionRow;
            int bankEnd;
            int bankRow;
            int donationAEnd;
            int donationARow;
            int donationBEnd;
            int donationBRow;
            int donationCEnd;
            int donationCRow;
            int donationDEnd;
            int donationDRow;
            int ded80DDEnd;
            int ded80DDRow;
            int lastRow;
            int row;
            int ggcEnd;
            int ggcRow;
            int exemptEnd;
            int exemptRow;
            int bus44ADEnd;
            int bus44ADRow;
            int bus44ADAEnd;
            int bus44ADARow;
            int bus44AEEnd;
            int bus44AERow;
            int vehicleEnd;
            int vehicleRow;
            int gstEnd;
            int gstRow;
            int paymentEnd;
            int paymentRow;
            int tcsEnd;
            int tcsRow;
            int tdsSalEnd;
            int tdsSalRow;
            int tdsOthEnd;
            int tdsOthRow;
            int tds26QCEnd;
            int tds26QCRow;
            // The creation date is today's date on the local clock, in the same yyyy-MM-dd pattern
            // used for every other date in the JSON.
            string text = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
            // The target path is also stored in the form's filePath field, so other members of
            // this form can find the file after this method has written it.
            this.filePath = streRF;
            // Each nested object is created before its properties are set. Any section that is
            // never created stays null in the object graph.
            ITR4_24MainJson json = new ITR4_24MainJson();
            json.ITR = new ITR4_24MainJson.ITRJson();
            json.ITR.ITR4 = new ITR4_24MainJson.ITRJson.ITR4Json();
            json.ITR.ITR4.CreationInfo = new ITR4_24MainJson.ITRJson.CreationinfoJson();
            // The software version is taken from the running application's ProductVersion, and the
            // same software ID from TPITRMod1 fills both the created-by fields.
            json.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            json.ITR.ITR4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            json.ITR.ITR4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            json.ITR.ITR4.CreationInfo.JSONCreationDate = text;
            // IntermediaryCity is written only when the trimmed text is non-empty. A blank box
            // leaves the property unset rather than writing an empty string.
            if (Strings.Trim(this.txtIntermediaryCity.Text) != "")
            {
                json.ITR.ITR4.CreationInfo.IntermediaryCity = Strings.Trim(this.txtIntermediaryCity.Text);
            }
            // The digest is written as a fixed "-" here; nothing in this method computes a digest
            // value.
            json.ITR.ITR4.CreationInfo.Digest = "-";
            json.ITR.ITR4.Form_ITR4 = new ITR4_24MainJson.ITRJson.Form_ITR4JSON();
            json.ITR.ITR4.Form_ITR4.FormName = "ITR-4";
            json.ITR.ITR4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
            // Strings.Mid with start 1 and length 4 keeps the first four characters of
            // TPITRMod1.strAY. If strAY is shorter, Mid returns what there is.
            json.ITR.ITR4.Form_ITR4.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            json.ITR.ITR4.PersonalInfo = new ITR4_24MainJson.ITRJson.PersonalInfoJson();
            json.ITR.ITR4.PersonalInfo.AssesseeName = new ITR4_24MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON();
            json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Strings.Trim(this.txtFirstName.Text);
            json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(this.txtMiddleName.Text);
            json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(this.txtLastName.Text);
            json.ITR.ITR4.PersonalInfo.PAN = Strings.Trim(this.txtPAN.Text);
            json.ITR.ITR4.PersonalInfo.Address = new ITR4_24MainJson.ITRJson.PersonalInfoJson.AddressJSON();
            json.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Strings.Trim(this.txtAddress1.Text);
            json.ITR.ITR4.PersonalInfo.Address.ResidenceName = Strings.Trim(this.txtAddress2.Text);
            json.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Strings.Trim(this.txtAddress3.Text);
            json.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Strings.Trim(this.txtAddress4.Text);
            json.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Strings.Trim(this.txtCity.Text);
            // State and country come from the combo text through TPITRMod1 lookups, so the JSON
            // holds codes, not the names shown on screen.
            json.ITR.ITR4.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(this.cboState.Text);
            json.ITR.ITR4.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(this.cboCountry.Text);
            // The PIN passes through Val, which reads leading digits and stops at the first
            // character it cannot parse. Blank text gives 0. For example, "400 001" would yield
            // 400, because Val skips spaces only between digits in its own rules; the value
            // written is whatever Val returns, rounded to a long.
            json.ITR.ITR4.PersonalInfo.Address.PinCode = (long)Math.Round(Conversion.Val(this.txtPIN.Text));
            // The zip code is written only for a country other than INDIA, compared in upper case.
            // A blank box there becomes the placeholder "XXXXXX", and a filled box is copied as
            // typed. For INDIA, ZipCode stays unset.
            if ((Strings.UCase(this.cboCountry.Text) != "INDIA") && (this.txtZipCode.Text == ""))
            {
                json.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX";
            }
            else if ((Strings.UCase(this.cboCountry.Text) != "INDIA") && (this.txtZipCode.Text != ""))
            {
                json.ITR.ITR4.PersonalInfo.Address.ZipCode = this.txtZipCode.Text;
            }
            // The phone block exists only when a landline number is typed. The STD code is then
            // read even if its own box is empty, giving 0.
            if (this.txtPhoneNo.Text.Trim() != "")
            {
                json.ITR.ITR4.PersonalInfo.Address.Phone = new ITR4_24MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson();
                json.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = (long)Math.Round(Conversion.Val(this.txtSTDCode.Text));
                // The phone number goes through Val and back to a string, so it is stored as a
                // plain number. For example, " 0221 " becomes 221, then "221", and leading zeros
                // do not survive.
                json.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Conversions.ToString(Conversion.Val(Strings.Trim(this.txtPhoneNo.Text)));
            }
            // Primary mobile fields are always written. An empty box gives 0, because Val of "" is
            // 0.
            json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = (long)Math.Round(Conversion.Val(this.txtMobCon.Text));
            json.ITR.ITR4.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(this.txtMobileNo1.Text));
            // The secondary mobile and its country code are written only when the second mobile
            // box is not empty. The comparison is on untrimmed text, so a box holding only spaces
            // still counts as filled.
            if (this.txtMobileNo2.Text != "")
            {
                json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = (long)Math.Round(Conversion.Val(this.txtMobCon1.Text));
                json.ITR.ITR4.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(Strings.Trim(this.txtMobileNo2.Text)));
            }
            json.ITR.ITR4.PersonalInfo.Address.EmailAddress = Strings.Trim(this.txtEmail.Text);
            json.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Strings.Trim(this.txtEmailAddressSec.Text);
            // DOB is set only when the masked text parses as a date. A partly filled mask leaves
            // DOB unset instead of failing.
            if (Information.IsDate(this.mskDOB.Text))
            {
                json.ITR.ITR4.PersonalInfo.DOB = Strings.Format((DateTime)Conversions.ToDate(this.mskDOB.Text), "yyyy-MM-dd");
            }
            // For a category shown as "label : CODE", the trimmed text after the first colon is
            // kept. A segment after a second colon would be dropped. An empty combo gives "NA",
            // and non-empty text with no colon leaves the field unset.
            if (this.cboEmployerCategory.Text.Contains(":"))
            {
                json.ITR.ITR4.PersonalInfo.EmployerCategory = Strings.Trim(this.cboEmployerCategory.Text.Split(new char[] { ':' })[1]);
            }
            else if (this.cboEmployerCategory.Text == "")
            {
                json.ITR.ITR4.PersonalInfo.EmployerCategory = "NA";
            }
            // Status maps "HUF" to H and "Firm" to F. Every other value, including an empty combo,
            // becomes I.
            if (this.cboStatus.Text == "HUF")
            {
                json.ITR.ITR4.PersonalInfo.Status = "H";
            }
            else if (this.cboStatus.Text == "Firm")
            {
                json.ITR.ITR4.PersonalInfo.Status = "F";
            }
            else
            {
                json.ITR.ITR4.PersonalInfo.Status = "I";
            }
            // The Aadhaar number and the enrolment ID are each written only when their box is
            // non-empty, and are copied without trimming.
            if (this.txtAadharNo.Text != "")
            {
                json.ITR.ITR4.PersonalInfo.AadhaarCardNo = this.txtAadharNo.Text;
            }
            if (this.txtAadharId.Text != "")
            {
                json.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId = this.txtAadharId.Text;
            }
            json.ITR.ITR4.FilingStatus = new ITR4_24MainJson.ITRJson.FilingstatusJson();
            // With no return code chosen, the filing section defaults to 11.
            if (this.cboReturnCode.Text == "")
            {
                json.ITR.ITR4.FilingStatus.ReturnFileSec = (long)Math.Round(Conversion.Val("11"));
            }
            else
            {
                // Otherwise the part before the first hyphen is converted to a long, so "12-some
                // text" gives 12. That leading part must be numeric, because Conversions.ToLong
                // throws on text it cannot convert.
                json.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong(Interaction.IIf(this.cboReturnCode.Text == null, "11", Strings.Split(this.cboReturnCode.Text, "-", -1, CompareMethod.Binary)[0]));
            }
            // The regime flag follows the combo's position, not its text. Index 0 gives Y, 1 gives
            // B and 2 gives N. No selection (-1) or any later index gives NA.
            if (this.cboOutNewTax.SelectedIndex == 0)
            {
                json.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "Y";
            }
            else if (this.cboOutNewTax.SelectedIndex == 1)
            {
                json.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "B";
            }
            else if (this.cboOutNewTax.SelectedIndex == 2)
            {
                json.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "N";
            }
            else
            {
                json.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "NA";
            }
            // The Form 10-IEA date and acknowledgement are added only when the combo text contains
            // "Yes". This test uses the text, while the flag above uses the index, so both must
            // stay in step if the combo items change.
            if (this.cboOutNewTax.Text.Contains("Yes"))
            {
                if (Information.IsDate(this.mskForm10IEADate.Text))
                {
                    json.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format((DateTime)Conversions.ToDate(this.mskForm10IEADate.Text), "yyyy-MM-dd");
                }
                if (Strings.Trim(this.txtForm10IEAAckNo.Text) != "")
                {
                    // The acknowledgement number must be all digits once trimmed;
                    // Conversions.ToLong throws on other text.
                    json.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(this.txtForm10IEAAckNo.Text));
                }
            }
            // The seventh-proviso details are filled only when that combo reads exactly "Yes". Any
            // other value writes N and skips every sub-flag and amount below.
            if (this.cboSevenProvo.Text == "Yes")
            {
                json.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y";
                // The deposit flag becomes Y when its combo says Yes or when a positive amount was
                // typed, so an amount alone is enough. The amount is written only in the Y case.
                if ((this.cboDiposited1Crore.Text == "Yes") || (Conversion.Val(this.txtDiposited1Crore.Text) > 0.0))
                {
                    json.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(this.txtDiposited1Crore.Text));
                }
                else
                {
                    json.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }
                // Travel and electricity work the same way but depend only on their combos. An
                // amount typed while the combo is not "Yes" is not written.
                if (this.cboTravelExpenses.Text == "Yes")
                {
                    json.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(this.txtTravelExpenses.Text));
                }
                else
                {
                    json.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }
                if (this.cboElectric.Text == "Yes")
                {
                    json.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(this.txtElectric.Text));
                }
                else
                {
                    json.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }
                if (this.cboclauseiv7provisio139i.Text == "Yes")
                {
                    json.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    json.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "N";
                }
                // The clause iv detail list is created only when its sheet has rows, so an empty
                // sheet leaves the list null instead of an empty array. Column 0 holds the nature
                // and column 1 the amount.
                if (this.sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    json.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls = new List<ITR4_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                    lastRow = this.sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
                    row = 0;
                    while (row <= lastRow)
                    {
                        ITR4_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson item = new ITR4_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                        item.clauseiv7provisio139iNature = Conversions.ToString(this.sprclauseiv7provisio139iType_Sheet1.Cells[row, 0].Value);
                        // Cell values go through GetObjectValue and Val, so an empty cell gives 0
                        // and a numeric cell keeps its value before rounding.
                        item.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprclauseiv7provisio139iType_Sheet1.Cells[row, 1].Value)));
                        json.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls.Add(item);
                        row++;
                    }
                }
            }
            else
            {
                json.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N";
            }
            // The receipt number and notice number are written only when they are non-empty after
            // trimming, and are stored trimmed.
            if (this.txtAcknowNo.Text.Trim() != "")
            {
                json.ITR.ITR4.FilingStatus.ReceiptNo = Strings.Trim(this.txtAcknowNo.Text);
            }
            if (this.txtNoticeNo.Text.Trim() != "")
            {
                json.ITR.ITR4.FilingStatus.NoticeNo = Strings.Trim(this.txtNoticeNo.Text);
            }
            // Each date below is written only when its text parses as a date. Otherwise the
            // property is left unset.
            if (Information.IsDate(this.txtRetDate.Text))
            {
                json.ITR.ITR4.FilingStatus.OrigRetFiledDate = Strings.Format((DateTime)Conversions.ToDate(this.txtRetDate.Text), "yyyy-MM-dd");
            }
            if (Information.IsDate(this.mskNoticeDate.Text))
            {
                json.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Strings.Format((DateTime)Conversions.ToDate(this.mskNoticeDate.Text), "yyyy-MM-dd");
            }
            // Representative details are built only when the flag combo reads "Yes". Any other
            // value writes N and leaves AssesseeRep null.
            if (this.cboAsseseeRepFlg.Text == "Yes")
            {
                json.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y";
                json.ITR.ITR4.FilingStatus.AssesseeRep = new ITR4_24MainJson.ITRJson.AssesseeRepJson();
                json.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Strings.Trim(this.txtReprName.Text);
                if (this.cboRepCapacity.Text != "")
                {
                    // The capacity becomes the upper-cased first character of the combo text, so
                    // an item such as "guardian" gives "G". An empty combo writes an empty string
                    // instead of throwing on Substring.
                    json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(this.cboRepCapacity.Text.Substring(0, 1).ToString());
                }
                else
                {
                    json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "";
                }
                json.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = this.txtReprAddress.Text;
                json.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = Strings.UCase(this.mskReprPAN.Text);
                json.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = Strings.Trim(this.txtReprAadhar.Text);
            }
            else
            {
                json.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N";
            }
            // The due date comes from the combo's text and is written only when that text parses
            // as a date.
            if (Information.IsDate(this.cboITRDueDate.Text))
            {
                json.ITR.ITR4.FilingStatus.ItrFilingDueDate = Strings.Format((DateTime)Conversions.ToDate(this.cboITRDueDate.Text), "yyyy-MM-dd");
            }
            // The income figures are copied from the form's computed boxes. The only values summed
            // here are GrossSalary and DeductionUs16, and each parts box is also written on its
            // own.
            json.ITR.ITR4.IncomeDeductions = new ITR4_24MainJson.ITRJson.IncomedeductionsJson();
            json.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = (long)Math.Round(Conversion.Val(this.txtBusinessIncome.Text));
            // The three salary parts are added as doubles and rounded once. For example, 100.4 +
            // 200.4 + 0.4 = 301.2 gives 301. Rounding each part first would give 100 + 200 + 0 =
            // 300, so GrossSalary can differ by one from the sum of the three rounded fields
            // written next.
            json.ITR.ITR4.IncomeDeductions.GrossSalary = (long)Math.Round((double)((Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalPer.Text)) + Conversion.Val(this.txtSalLieu.Text)));
            json.ITR.ITR4.IncomeDeductions.Salary = (long)Math.Round(Conversion.Val(this.txtSal.Text));
            json.ITR.ITR4.IncomeDeductions.PerquisitesValue = (long)Math.Round(Conversion.Val(this.txtSalPer.Text));
            json.ITR.ITR4.IncomeDeductions.ProfitsInSalary = (long)Math.Round(Conversion.Val(this.txtSalLieu.Text));
            // The notified 89A amount is always written. Its country list below is built only when
            // that amount is positive.
            json.ITR.ITR4.IncomeDeductions.IncomeNotified89A = (long)Math.Round(Conversion.Val(this.txtSalNotified89A.Text));
            // When the amount is positive, every non-empty row of the 89A sheet is added, with the
            // country code from column 0 and the amount from column 1. An empty sheet then gives
            // an empty list.
            if (Conversion.Val(this.txtSalNotified89A.Text) > 0.0)
            {
                json.ITR.ITR4.IncomeDeductions.IncomeNotified89AType = new List<ITR4_24MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson>();
                sal89AEnd = this.sprSal89A_Sheet1.NonEmptyRowCount - 1;
                sal89ARow = 0;
                while (sal89ARow <= sal89AEnd)
                {
                    ITR4_24MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson notified89A = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson();
                    notified89A.NOT89ACountrycode = Conversions.ToString(this.sprSal89A_Sheet1.Cells[sal89ARow, 0].Value);
                    notified89A.NOT89AAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSal89A_Sheet1.Cells[sal89ARow, 1].Value)));
                    json.ITR.ITR4.IncomeDeductions.IncomeNotified89AType.Add(notified89A);
                    sal89ARow++;
                }
            }
            json.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A = (long)Math.Round(Conversion.Val(this.txtSalOthNotified89A.Text));
            // The exempt-allowance section and its total exist only when the allowance sheet has
            // rows. The total is copied from txtSalAllow, not summed from the rows.
            if (this.sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json();
                json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR4_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson>();
                allowanceEnd = this.sprSalAllowance_Sheet1.NonEmptyRowCount - 1;
                allowanceRow = 0;
                while (allowanceRow <= allowanceEnd)
                {
                    ITR4_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson allowance;
                    // A row whose column 0 text starts with "Sec" (case-sensitive) keeps that
                    // cell's value as the nature code. Any other row is sent as OTH, with its
                    // free-text description from column 1.
                    if (this.sprSalAllowance_Sheet1.Cells[allowanceRow, 0].Text.StartsWith("Sec"))
                    {
                        allowance = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                        allowance.SalNatureDesc = Conversions.ToString(this.sprSalAllowance_Sheet1.Cells[allowanceRow, 0].Value);
                    }
                    else
                    {
                        allowance = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                        allowance.SalNatureDesc = "OTH";
                        allowance.SalOthNatOfInc = this.sprSalAllowance_Sheet1.Cells[allowanceRow, 1].Text;
                    }
                    // The amount always comes from column 2, whichever branch set the nature.
                    allowance.SalOthAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalAllowance_Sheet1.Cells[allowanceRow, 2].Value)));
                    json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(allowance);
                    allowanceRow++;
                }
                json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)Math.Round(Conversion.Val(this.txtSalAllow.Text));
            }
            // The relief figure and the net salary are copied as shown on the form.
            json.ITR.ITR4.IncomeDeductions.Increliefus89A = (long)Math.Round(Conversion.Val(this.txtIncreliefus89A.Text));
            json.ITR.ITR4.IncomeDeductions.NetSalary = (long)Math.Round(Conversion.Val(this.txtSalNet.Text));
            // The section 16 total is summed and then rounded in the same way as GrossSalary, so
            // with fractional inputs it can differ by one from the three rounded parts that
            // follow.
            json.ITR.ITR4.IncomeDeductions.DeductionUs16 = (long)Math.Round((double)((Conversion.Val(this.txtSal16iaDed.Text) + Conversion.Val(this.txtSal16iiDed.Text)) + Conversion.Val(this.txtSal16iiiDed.Text)));
            json.ITR.ITR4.IncomeDeductions.DeductionUs16ia = (long)Math.Round(Conversion.Val(this.txtSal16iaDed.Text));
            json.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = (long)Math.Round(Conversion.Val(this.txtSal16iiDed.Text));
            json.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = (long)Math.Round(Conversion.Val(this.txtSal16iiiDed.Text));
            json.ITR.ITR4.IncomeDeductions.IncomeFromSal = (long)Math.Round(Conversion.Val(this.txtSalIncome.Text));
            // The single | operators evaluate every test. The house-property type is set when any
            // of income, interest or rent is non-zero, or when a type is chosen. A negative income
            // also counts, because the test is != 0.
            if ((((Conversion.Val(this.txtHouseIncome.Text) != 0.0) | (Conversion.Val(this.txtHpInterest.Text) != 0.0)) | (Conversion.Val(this.txtHPRent.Text) != 0.0)) | (this.cboHPType.Text != ""))
            {
                if (this.cboHPType.Text == "")
                {
                    json.ITR.ITR4.IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    // Only the first character of the chosen type is kept.
                    json.ITR.ITR4.IncomeDeductions.TypeOfHP = this.cboHPType.Text.Substring(0, 1);
                }
            }
            // The house-property amounts below are always written, as 0 when their boxes are
            // empty, whether or not a type was set above.
            json.ITR.ITR4.IncomeDeductions.GrossRentReceived = (long)Math.Round(Conversion.Val(this.txtHPRent.Text));
            json.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = (long)Math.Round(Conversion.Val(this.txtHPMuncipal.Text));
            json.ITR.ITR4.IncomeDeductions.AnnualValue = (long)Math.Round(Conversion.Val(this.txtHPAnnu.Text));
            json.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = (long)Math.Round(Conversion.Val(this.txtHP30.Text));
            json.ITR.ITR4.IncomeDeductions.InterestPayable = (long)Math.Round(Conversion.Val(this.txtHpInterest.Text));
            json.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)Math.Round(Conversion.Val(this.txtHPUnrealiseRent.Text));
            json.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = (long)Math.Round(Conversion.Val(this.txtHouseIncome.Text));
            // The other-sources total is always written. The per-row details follow only when that
            // sheet has rows.
            json.ITR.ITR4.IncomeDeductions.IncomeOthSrc = (long)Math.Round(Conversion.Val(this.txtOtherIncom.Text));
            // Each other-sources row produces one entry. Column 0 holds the code, column 1 a
            // country or description, and column 2 the amount. The codes are compared with binary
            // (case-sensitive) object comparison.
            if (this.sprOS_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.IncomeDeductions.OthersInc = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson();
                json.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype>();
                osEnd = this.sprOS_Sheet1.NonEmptyRowCount - 1;
                osRow = 0;
                while (osRow <= osEnd)
                {
                    ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype otherSource;
                    // A NOT89A row gets its own one-element NOT89A list holding the country code
                    // and the amount.
                    if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[osRow, 0].Value, "NOT89A", false))
                    {
                        otherSource = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                        otherSource.OthSrcNatureDesc = Conversions.ToString(this.sprOS_Sheet1.Cells[osRow, 0].Value);
                        otherSource.NOT89A = new List<ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson>();
                        ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson not89A = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson();
                        // The country code is the trimmed text before the first hyphen, so "AB -
                        // Name" gives "AB". Text without a hyphen is copied whole.
                        if (this.sprOS_Sheet1.Cells[osRow, 1].Text.Contains("-"))
                        {
                            not89A.NOT89ACountrycode = Strings.Trim((this.sprOS_Sheet1.Cells[osRow, 1].Text.Split(new char[] { '-' }))[0]);
                        }
                        else
                        {
                            not89A.NOT89ACountrycode = this.sprOS_Sheet1.Cells[osRow, 1].Text;
                        }
                        // The same column 2 amount is stored in the NOT89A entry and again as
                        // OthSrcOthAmount just below.
                        not89A.NOT89AAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS_Sheet1.Cells[osRow, 2].Value)));
                        otherSource.NOT89A.Add(not89A);
                    }
                    else if (Operators.ConditionalCompareObjectNotEqual(this.sprOS_Sheet1.Cells[osRow, 0].Value, "OTH", false))
                    {
                        // Any code other than NOT89A and OTH is written as the nature code with no
                        // description.
                        otherSource = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                        otherSource.OthSrcNatureDesc = Conversions.ToString(this.sprOS_Sheet1.Cells[osRow, 0].Value);
                    }
                    else
                    {
                        // Only an exact OTH code takes its free-text description from column 1.
                        otherSource = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                        otherSource.OthSrcNatureDesc = "OTH";
                        otherSource.OthSrcOthNatOfInc = this.sprOS_Sheet1.Cells[osRow, 1].Text;
                    }
                    // The entry is added to the list before the DIV and NOT89A date splits are
                    // attached. This still works because the list holds a reference to the same
                    // object.
                    otherSource.OthSrcOthAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS_Sheet1.Cells[osRow, 2].Value)));
                    json.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(otherSource);
                    // A DIV row reads its five accrual-period amounts from row 0, columns 1 to 5,
                    // of the accrual sheet. Those cells are fixed, so more than one DIV row would
                    // repeat the same split.
                    if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[osRow, 0].Value, "DIV", false))
                    {
                        otherSource.DividendInc = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson();
                        otherSource.DividendInc.DateRange = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon();
                        // The five period values go into separate date-range fields in column
                        // order 1 to 5.
                        otherSource.DividendInc.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
                        otherSource.DividendInc.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
                        otherSource.DividendInc.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
                        otherSource.DividendInc.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
                        otherSource.DividendInc.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));
                    }
                    // A NOT89A row reads its split from row 1 of the accrual sheet, in the same
                    // column order. Here the values are cast to int, not long, so their range is
                    // narrower than the other amounts.
                    if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[osRow, 0].Value, "NOT89A", false))
                    {
                        otherSource.NOT89AInc = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson();
                        otherSource.NOT89AInc.DateRange = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson.DaterangeJSon();
                        otherSource.NOT89AInc.DateRange.Upto15Of6 = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
                        otherSource.NOT89AInc.DateRange.Upto15Of9 = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
                        otherSource.NOT89AInc.DateRange.Up16Of9To15Of12 = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
                        otherSource.NOT89AInc.DateRange.Up16Of12To15Of3 = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
                        otherSource.NOT89AInc.DateRange.Up16Of3To31Of3 = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));
                    }
                    osRow++;
                }
            }
            // The 57(iia) deduction, the other-sources relief (cast to int) and the gross total
            // income are copied from their boxes.
            json.ITR.ITR4.IncomeDeductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(this.txtDed57iia.Text));
            json.ITR.ITR4.IncomeDeductions.Increliefus89AOS = (int)Math.Round(Conversion.Val(this.txtIncreliefus89AOS.Text));
            json.ITR.ITR4.IncomeDeductions.GrossTotIncome = (long)Math.Round(Conversion.Val(this.txtGrossTotalIncome.Text));
            // The deduction sheet is read twice. This first pass fills the claimed amounts from
            // column 1, and the second pass fills the allowed amounts from column 2.
            json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson();
            // Rows are matched by their exact column 0 text. A code missing from the switch is
            // ignored, and if two rows share a code the later row's amount wins.
            usrDeductionEnd = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (usrDeductionRow = 0; usrDeductionRow <= usrDeductionEnd; usrDeductionRow++)
            {
                cellText = this.sprDeduction_Sheet1.Cells[usrDeductionRow, 0].Text;
                // Each case writes one section field. Sections with no row in the sheet keep the
                // object's default for that field.
                switch (cellText)
                {
                    case "80C":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80CCC":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80CCDEmployeeOrSE":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80CCD1B":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80CCDEmployer":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80D":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80DD":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80DDB":
                        // For 80DDB, the user type is also read from column 3 of the same row and
                        // passed through TPITRMod1.get80DDBUserTypeInt before the amount is
                        // stored.
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 3].Text));
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80E":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80EE":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80EEA":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80EEB":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80G":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80GG":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80GGC":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80U":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80TTA":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80TTB":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                    case "80CCH":
                        json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[usrDeductionRow, 1].Value)));
                        break;
                }
            }
            // The claimed total is copied from txtDeduction, not summed from the rows, so the form
            // is responsible for keeping the two in agreement.
            json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(this.txtDeduction.Text));
            // The second pass builds the allowed deductions from column 2 of the same rows, with
            // the same code list and matching rules as the first pass.
            json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = new ITR4_24MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson();
            // deductionEnd is recomputed from the same sheet, so both passes visit the same rows.
            deductionEnd = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (deductionRow = 0; deductionRow <= deductionEnd; deductionRow++)
            {
                section = this.sprDeduction_Sheet1.Cells[deductionRow, 0].Text;
                switch (section)
                {
                    case "80C":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80CCC":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80CCDEmployeeOrSE":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80CCD1B":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80CCDEmployer":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80D":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80DD":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80DDB":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80E":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80EE":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80EEA":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80EEB":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80G":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80GG":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80GGC":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80U":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80TTA":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80TTB":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                    case "80CCH":
                        json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[deductionRow, 2].Value)));
                        break;
                }
            }
            // The allowed total and the total income come from their own boxes, separate from the
            // claimed total above.
            json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(this.txtTotalDeduction.Text));
            json.ITR.ITR4.IncomeDeductions.TotalIncome = (long)Math.Round(Conversion.Val(this.txtTotalIncome.Text));
            // The tax-computation figures are copied from the form's result boxes. This method
            // performs no tax arithmetic itself.
            json.ITR.ITR4.TaxComputation = new ITR4_24MainJson.ITRJson.TaxcomputationJson();
            json.ITR.ITR4.TaxComputation.TotalTaxPayable = (long)Math.Round(Conversion.Val(this.txtTaxPayableIncome.Text));
            json.ITR.ITR4.TaxComputation.Rebate87A = (long)Math.Round(Conversion.Val(this.txt87A.Text));
            json.ITR.ITR4.TaxComputation.TaxPayableOnRebate = (long)Math.Round(Conversion.Val(this.txtTaxPayableAfterRebate.Text));
            json.ITR.ITR4.TaxComputation.EducationCess = (long)Math.Round(Conversion.Val(this.txtEducationCess.Text));
            json.ITR.ITR4.TaxComputation.GrossTaxLiability = (long)Math.Round(Conversion.Val(this.txtTaxPlusSCEduCess.Text));
            // Section 89 relief is written only when it is non-zero. A blank or zero box leaves
            // the field unset.
            if (Conversion.Val(this.txtRelief89.Text) != 0.0)
            {
                json.ITR.ITR4.TaxComputation.Section89 = (long)Math.Round(Conversion.Val(this.txtRelief89.Text));
            }
            // The interest fields under 234A, 234B, 234C and the 234F fee are always written, as 0
            // when empty.
            json.ITR.ITR4.TaxComputation.NetTaxLiability = (long)Math.Round(Conversion.Val(this.txtBalanceTaxPayable.Text));
            json.ITR.ITR4.TaxComputation.IntrstPay = new ITR4_24MainJson.ITRJson.TaxcomputationJson.IntrstpayJson();
            json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = (long)Math.Round(Conversion.Val(this.txtInterest234A.Text));
            json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = (long)Math.Round(Conversion.Val(this.txtInterest234B.Text));
            json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = (long)Math.Round(Conversion.Val(this.txtInterest234C.Text));
            json.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = (long)Math.Round(Conversion.Val(this.txtInterest234F.Text));
            json.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = (long)Math.Round(Conversion.Val(this.txtTotTxplsIntrst.Text));
            // The taxes-paid block and the balance payable are always present, copied from the
            // summary boxes.
            json.ITR.ITR4.TaxPaid = new ITR4_24MainJson.ITRJson.TaxpaidJson();
            json.ITR.ITR4.TaxPaid.TaxesPaid = new ITR4_24MainJson.ITRJson.TaxpaidJson.TaxespaidJson();
            json.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = (long)Math.Round(Conversion.Val(this.txtAdvTaxPaid.Text));
            json.ITR.ITR4.TaxPaid.TaxesPaid.TDS = (long)Math.Round(Conversion.Val(this.txtTDSPaid.Text));
            json.ITR.ITR4.TaxPaid.TaxesPaid.TCS = (long)Math.Round(Conversion.Val(this.txtTCSPaid.Text));
            json.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)Math.Round(Conversion.Val(this.txtSATaxPaid.Text));
            json.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)Math.Round(Conversion.Val(this.txtTotalTaxPaid.Text));
            json.ITR.ITR4.TaxPaid.BalTaxPayable = (long)Math.Round(Conversion.Val(this.txtTaxPayable.Text));
            // The refund section is always created, even when the refund due is 0.
            json.ITR.ITR4.Refund = new ITR4_24MainJson.ITRJson.RefundJson();
            json.ITR.ITR4.Refund.RefundDue = (long)Math.Round(Conversion.Val(this.txtRefund.Text));
            // The bank list is always created, so with no bank rows it is an empty list, not null.
            json.ITR.ITR4.Refund.BankAccountDtls = new ITR4_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson();
            json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR4_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson>();
            // Each bank row maps column 0 to the IFSC (trimmed, upper-cased), column 1 to the bank
            // name, column 2 to the account number and column 3 to the account type.
            bankEnd = this.sprSchBA_Sheet1.NonEmptyRowCount - 1;
            for (bankRow = 0; bankRow <= bankEnd; bankRow++)
            {
                ITR4_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson item = new ITR4_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson();
                item.IFSCCode = Strings.UCase(Strings.Trim(this.sprSchBA_Sheet1.Cells[bankRow, 0].Text));
                item.BankName = Strings.Trim(this.sprSchBA_Sheet1.Cells[bankRow, 1].Text);
                item.BankAccountNo = Strings.Trim(this.sprSchBA_Sheet1.Cells[bankRow, 2].Text);
                // The account type is taken from the cell's Value, not its Text, so it carries
                // whatever value the grid stores for that cell.
                item.AccountType = Conversions.ToString(this.sprSchBA_Sheet1.Cells[bankRow, 3].Value);
                json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(item);
            }
            // Schedule 80G is built only when the total or the eligible total of donations is
            // positive. Rows typed while both totals are 0 are not written.
            if ((Conversion.Val(this.txtTotalDonat80G.Text) > 0.0) || (Conversion.Val(this.txtTotEligibleDonat80G.Text) > 0.0))
            {
                json.ITR.ITR4.Schedule80G = new ITR4_24MainJson.ITRJson.Schedule80gJson();
                // The four donation categories share one column layout: 0 name, 1 address, 2 city,
                // 3 state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total and 10 eligible. A
                // category is created only when its own sheet has rows.
                if (this.spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    json.ITR.ITR4.Schedule80G.Don100Percent = new ITR4_24MainJson.ITRJson.Schedule80gJson.Don100percentJson();
                    json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    donationAEnd = this.spr80GA_Sheet1.NonEmptyRowCount - 1;
                    donationARow = 0;
                    while (donationARow <= donationAEnd)
                    {
                        ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson item = new ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        // Names, PAN and ARN are copied as displayed, with no trimming. The state
                        // goes through the same EncodeState lookup as the assessee's address.
                        item.DoneeWithPanName = this.spr80GA_Sheet1.Cells[donationARow, 0].Text;
                        item.DoneePAN = this.spr80GA_Sheet1.Cells[donationARow, 5].Text;
                        item.ArnNbr = this.spr80GA_Sheet1.Cells[donationARow, 6].Text;
                        item.AddressDetail = new ITR4_24MainJson.ITRJson.AddressdetailJson();
                        item.AddressDetail.AddrDetail = this.spr80GA_Sheet1.Cells[donationARow, 1].Text;
                        item.AddressDetail.CityOrTownOrDistrict = this.spr80GA_Sheet1.Cells[donationARow, 2].Text;
                        item.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GA_Sheet1.Cells[donationARow, 3].Text);
                        item.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[donationARow, 4].Text));
                        item.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[donationARow, 7].Value)));
                        item.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[donationARow, 8].Value)));
                        item.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[donationARow, 9].Value)));
                        item.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[donationARow, 10].Value)));
                        json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(item);
                        donationARow++;
                    }
                    // The category totals come from the form's boxes, not from adding up the rows
                    // just read.
                    json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(this.txtCashDonationA.Text));
                    json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(this.txtOthDonationA.Text));
                    json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(this.txtAmtDonationA.Text));
                    json.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(this.txtELgAmtDonationA.Text));
                }
                // The second category uses the same mapping and fills Don50PercentNoApprReqd.
                if (this.spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = new ITR4_24MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson();
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    donationBEnd = this.spr80GB_Sheet1.NonEmptyRowCount - 1;
                    donationBRow = 0;
                    while (donationBRow <= donationBEnd)
                    {
                        ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson item = new ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        item.DoneeWithPanName = this.spr80GB_Sheet1.Cells[donationBRow, 0].Text;
                        item.DoneePAN = this.spr80GB_Sheet1.Cells[donationBRow, 5].Text;
                        item.ArnNbr = this.spr80GB_Sheet1.Cells[donationBRow, 6].Text;
                        item.AddressDetail = new ITR4_24MainJson.ITRJson.AddressdetailJson();
                        item.AddressDetail.AddrDetail = this.spr80GB_Sheet1.Cells[donationBRow, 1].Text;
                        item.AddressDetail.CityOrTownOrDistrict = this.spr80GB_Sheet1.Cells[donationBRow, 2].Text;
                        item.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GB_Sheet1.Cells[donationBRow, 3].Text);
                        item.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[donationBRow, 4].Text));
                        item.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[donationBRow, 7].Value)));
                        item.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[donationBRow, 8].Value)));
                        item.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[donationBRow, 9].Value)));
                        item.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[donationBRow, 10].Value)));
                        json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(item);
                        donationBRow++;
                    }
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(this.txtCashDonationB.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(this.txtOthDonationB.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(this.txtAmtDonationB.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(this.txtELgAmtDonationB.Text));
                }
                // The third category fills Don100PercentApprReqd, with the same column mapping.
                if (this.spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd = new ITR4_24MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson();
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (this.spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        donationCEnd = this.spr80GC_Sheet1.NonEmptyRowCount - 1;
                        donationCRow = 0;
                        while (donationCRow <= donationCEnd)
                        {
                            ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson item = new ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            item.DoneeWithPanName = this.spr80GC_Sheet1.Cells[donationCRow, 0].Text;
                            item.DoneePAN = this.spr80GC_Sheet1.Cells[donationCRow, 5].Text;
                            item.ArnNbr = this.spr80GC_Sheet1.Cells[donationCRow, 6].Text;
                            item.AddressDetail = new ITR4_24MainJson.ITRJson.AddressdetailJson();
                            item.AddressDetail.AddrDetail = this.spr80GC_Sheet1.Cells[donationCRow, 1].Text;
                            item.AddressDetail.CityOrTownOrDistrict = this.spr80GC_Sheet1.Cells[donationCRow, 2].Text;
                            item.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GC_Sheet1.Cells[donationCRow, 3].Text);
                            item.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[donationCRow, 4].Text));
                            item.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[donationCRow, 7].Value)));
                            item.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[donationCRow, 8].Value)));
                            item.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[donationCRow, 9].Value)));
                            item.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[donationCRow, 10].Value)));
                            json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(item);
                            donationCRow++;
                        }
                    }
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(this.txtCashDonationC.Text));
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(this.txtOthDonationC.Text));
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(this.txtAmtDonationC.Text));
                    json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(this.txtELgAmtDonationC.Text));
                }
                // The fourth category fills Don50PercentApprReqd, with the same column mapping.
                if (this.spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd = new ITR4_24MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson();
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (this.spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        donationDEnd = this.spr80GD_Sheet1.NonEmptyRowCount - 1;
                        donationDRow = 0;
                        while (donationDRow <= donationDEnd)
                        {
                            ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson item = new ITR4_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            item.DoneeWithPanName = this.spr80GD_Sheet1.Cells[donationDRow, 0].Text;
                            item.DoneePAN = this.spr80GD_Sheet1.Cells[donationDRow, 5].Text;
                            item.ArnNbr = this.spr80GD_Sheet1.Cells[donationDRow, 6].Text;
                            item.AddressDetail = new ITR4_24MainJson.ITRJson.AddressdetailJson();
                            item.AddressDetail.AddrDetail = this.spr80GD_Sheet1.Cells[donationDRow, 1].Text;
                            item.AddressDetail.CityOrTownOrDistrict = this.spr80GD_Sheet1.Cells[donationDRow, 2].Text;
                            item.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GD_Sheet1.Cells[donationDRow, 3].Text);
                            item.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[donationDRow, 4].Text));
                            item.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[donationDRow, 7].Value)));
                            item.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[donationDRow, 8].Value)));
                            item.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[donationDRow, 9].Value)));
                            item.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[donationDRow, 10].Value)));
                            json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(item);
                            donationDRow++;
                        }
                    }
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(this.txtCashDonationd.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(this.txtOthDonationD.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(this.txtAmtDonationD.Text));
                    json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(this.txtELgAmtDonationD.Text));
                }
                // The schedule-wide cash, other-mode, total and eligible figures are written
                // whenever the schedule exists, even if none of the four sheets had rows.
                json.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(this.txtTotalCashDonat80G.Text));
                json.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(this.txtTotalOthDonat80G.Text));
                json.ITR.ITR4.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(this.txtTotalDonat80G.Text));
                json.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(this.txtTotEligibleDonat80G.Text));
            }
            // Schedule 80D is built for every status except "Firm", so a HUF or individual always
            // carries it, with zeros where the boxes are empty.
            if (this.cboStatus.Text != "Firm")
            {
                json.ITR.ITR4.Schedule80D = new ITR4_24MainJson.ITRJson.Schedule80dJson();
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR4_24MainJson.ITRJson.Schedule80dJson.Sec80dselffamsrctznhealthJson();
                // The self/family flag is Y for "Yes" and N for "No". Any other combo text,
                // including empty, gives S.
                if (this.cboSeniorCitizenFlag.Text == "Yes")
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (this.cboSeniorCitizenFlag.Text == "No")
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Conversion.Val(this.txtSelfAndFamily.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Conversion.Val(this.txtHealthInsPremSlfFam.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
                // The parents flag follows the same pattern, but its fallback value is P.
                if (this.cboParentsSeniorCitizenFlag.Text == "Yes")
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (this.cboParentsSeniorCitizenFlag.Text == "No")
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Conversion.Val(this.txtParents.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Conversion.Val(this.txtHlthInsPremParents.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Conversion.Val(this.txtPrevHlthChckUpParents.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Conversion.Val(this.txtParentsSeniorCitizen.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text));
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text));
                // The eligible amount is copied from its box, not derived from the premium and
                // check-up fields above.
                json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Conversion.Val(this.txtEligibleAmountOfDedn.Text));
            }
            // Schedule 80DD exists only when its sheet has rows. Its fields are single values, not
            // a list, and each pass of the loop assigns them from the current row.
            if (this.spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.Schedule80DD = new ITR4_24MainJson.ITRJson.Schedule80DDJson();
                ded80DDEnd = this.spr80DD_Sheet1.NonEmptyRowCount - 1;
                ded80DDRow = 0;
                while (ded80DDRow <= ded80DDEnd)
                {
                    // Columns 0 to 7 of a row are nature, amount, dependent type, dependent PAN,
                    // dependent Aadhaar, Form 10-IA date, acknowledgement number and UDID.
                    json.ITR.ITR4.Schedule80DD.NatureOfDisability = Conversions.ToString(this.spr80DD_Sheet1.Cells[ded80DDRow, 0].Value);
                    json.ITR.ITR4.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80DD_Sheet1.Cells[ded80DDRow, 1].Value)));
                    json.ITR.ITR4.Schedule80DD.DependentType = Conversions.ToString(this.spr80DD_Sheet1.Cells[ded80DDRow, 2].Value);
                    json.ITR.ITR4.Schedule80DD.DependentPan = this.spr80DD_Sheet1.Cells[ded80DDRow, 3].Text;
                    json.ITR.ITR4.Schedule80DD.DependentAadhaar = this.spr80DD_Sheet1.Cells[ded80DDRow, 4].Text;
                    // The Form 10-IA date is set only when column 5 parses as a date.
                    if (Information.IsDate(this.spr80DD_Sheet1.Cells[ded80DDRow, 5].Text))
                    {
                        json.ITR.ITR4.Schedule80DD.Form10IAFilingDate = Strings.Format((DateTime)Conversions.ToDate(this.spr80DD_Sheet1.Cells[ded80DDRow, 5].Text), "yyyy-MM-dd");
                    }
                    json.ITR.ITR4.Schedule80DD.Form10IAAckNum = this.spr80DD_Sheet1.Cells[ded80DDRow, 6].Text;
                    json.ITR.ITR4.Schedule80DD.UDIDNum = this.spr80DD_Sheet1.Cells[ded80DDRow, 7].Text;
                    ded80DDRow++;
                }
            }
            // Schedule 80U uses the same single-value pattern. Its columns are nature, amount,
            // Form 10-IA date, acknowledgement number and UDID.
            if (this.spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.Schedule80U = new ITR4_24MainJson.ITRJson.Schedule80UJson();
                lastRow = this.spr80U_Sheet1.NonEmptyRowCount - 1;
                row = 0;
                while (row <= lastRow)
                {
                    // The nature is read from the cell Value and the text fields from the cell
                    // Text.
                    json.ITR.ITR4.Schedule80U.NatureOfDisability = Conversions.ToString(this.spr80U_Sheet1.Cells[row, 0].Value);
                    json.ITR.ITR4.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80U_Sheet1.Cells[row, 1].Value)));
                    if (Information.IsDate(this.spr80U_Sheet1.Cells[row, 2].Text))
                    {
                        json.ITR.ITR4.Schedule80U.Form10IAFilingDate = Strings.Format((DateTime)Conversions.ToDate(this.spr80U_Sheet1.Cells[row, 2].Text), "yyyy-MM-dd");
                    }
                    json.ITR.ITR4.Schedule80U.Form10IAAckNum = this.spr80U_Sheet1.Cells[row, 3].Text;
                    json.ITR.ITR4.Schedule80U.UDIDNum = this.spr80U_Sheet1.Cells[row, 4].Text;
                    row++;
                }
            }
            // The 80GGC object is always created. Its detail list and totals are filled only when
            // the sheet has rows.
            json.ITR.ITR4.Schedule80GGC = new ITR4_24MainJson.ITRJson.Schedule80GGCJson();
            // Each 80GGC row gives a date (column 0, only if it parses), four amounts (columns 1
            // to 4), a reference number (5) and an IFSC (6).
            if (this.spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails = new List<ITR4_24MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                ggcEnd = this.spr80GGC_Sheet1.NonEmptyRowCount - 1;
                ggcRow = 0;
                while (ggcRow <= ggcEnd)
                {
                    ITR4_24MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson item = new ITR4_24MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(this.spr80GGC_Sheet1.Cells[ggcRow, 0].Text))
                    {
                        item.DonationDate = Strings.Format((DateTime)Conversions.ToDate(this.spr80GGC_Sheet1.Cells[ggcRow, 0].Text), "yyyy-MM-dd");
                    }
                    // These amounts are parsed from the cell Text, not the Value, so Val reads the
                    // displayed string. Any formatting in the displayed text passes through Val's
                    // own parsing.
                    item.DonationAmtCash = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[ggcRow, 1].Text));
                    item.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[ggcRow, 2].Text));
                    item.DonationAmt = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[ggcRow, 3].Text));
                    item.EligibleDonationAmt = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[ggcRow, 4].Text));
                    item.TransactionRefNum = this.spr80GGC_Sheet1.Cells[ggcRow, 5].Text;
                    item.IFSCCode = this.spr80GGC_Sheet1.Cells[ggcRow, 6].Text;
                    json.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails.Add(item);
                    ggcRow++;
                }
                json.ITR.ITR4.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(this.txt80GGCCash.Text));
                json.ITR.ITR4.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(this.txt80GGCOther.Text));
                json.ITR.ITR4.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(this.txt80GGCTotal.Text));
                json.ITR.ITR4.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(this.txt80GGCeligibleamt.Text));
            }
            // The exempt-income section exists only when its sheet has rows. Its total is copied
            // from txtExemptOth.
            if (this.sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.TaxExmpIntIncDtls = new ITR4_24MainJson.ITRJson.TaxexmpintincdtlsJson();
                json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = new ITR4_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson();
                json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = new List<ITR4_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson>();
                exemptEnd = this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1;
                exemptRow = 0;
                while (exemptRow <= exemptEnd)
                {
                    ITR4_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson item = new ITR4_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson();
                    // A nature that starts with "Sec", or equals "Agriculture Income" exactly
                    // (case-sensitive), is sent as is. Everything else becomes OTH with its
                    // description from column 1. The | evaluates both tests.
                    if ((this.sprExemptIncome_Sheet1.Cells[exemptRow, 0].Text.StartsWith("Sec") | (Operators.CompareString(this.sprExemptIncome_Sheet1.Cells[exemptRow, 0].Text, "Agriculture Income", false) == 0)))
                    {
                        item.NatureDesc = Conversions.ToString(this.sprExemptIncome_Sheet1.Cells[exemptRow, 0].Value);
                    }
                    else
                    {
                        item.NatureDesc = "OTH";
                        item.OthNatOfInc = this.sprExemptIncome_Sheet1.Cells[exemptRow, 1].Text;
                    }
                    item.OthAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprExemptIncome_Sheet1.Cells[exemptRow, 2].Value)));
                    json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(item);
                    exemptRow++;
                }
                // The exempt total is read once, after all the rows have been added.
                json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = (long)Math.Round(Conversion.Val(this.txtExemptOth.Text));
            }
            // Verification is always built from the name, father's name and PAN boxes, trimmed.
            json.ITR.ITR4.Verification = new ITR4_24MainJson.ITRJson.VerificationJson();
            json.ITR.ITR4.Verification.Declaration = new ITR4_24MainJson.ITRJson.VerificationJson.DeclarationJson();
            json.ITR.ITR4.Verification.Declaration.AssesseeVerName = Strings.Trim(this.txtFullName.Text);
            json.ITR.ITR4.Verification.Declaration.FatherName = Strings.Trim(this.txtFatherName.Text);
            json.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Strings.Trim(this.txtVerificationPAN.Text);
            // The capacity is the text before the first hyphen, so "S-Self" gives "S". A combo
            // without a hyphen writes an empty string.
            if (this.cboCapacity.Text.Contains("-"))
            {
                json.ITR.ITR4.Verification.Capacity = this.cboCapacity.Text.Split(new char[] { '-' })[0];
            }
            else
            {
                json.ITR.ITR4.Verification.Capacity = "";
            }
            // The place is trimmed. No date is set on the verification here.
            json.ITR.ITR4.Verification.Place = this.txtFormPlace.Text.Trim();
            // The return preparer block exists only when an ID number is typed. The ID is copied
            // untrimmed, and the reimbursement amount goes through Val.
            if (this.txtTRPIDNo.Text != "")
            {
                json.ITR.ITR4.TaxReturnPreparer = new ITR4_24MainJson.ITRJson.TaxReturnPreparerJson();
                json.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = this.txtTRPIDNo.Text;
                json.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Strings.Trim(this.txtNameOfTRP.Text);
                json.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = (long)Math.Round(Conversion.Val(this.txtTRPAmount.Text));
            }
            // The business schedule is always created. Its presumptive-income blocks are always
            // written, and the nature-of-business lists are added only when conditions hold.
            json.ITR.ITR4.ScheduleBP = new ITR4_24MainJson.ITRJson.SchedulebpJson();
            // cellText is cleared before it is reused for cleaned business names and descriptions.
            cellText = "";
            // The 44AD list is built only when the business sheet has rows and the 44AD total is
            // positive. The & operator evaluates both sides.
            if ((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(this.txtTotal44AD.Text) > 0.0))
            {
                json.ITR.ITR4.ScheduleBP.NatOfBus44AD = new List<ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adJson>();
                bus44ADEnd = this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                bus44ADRow = 0;
                while (bus44ADRow <= bus44ADEnd)
                {
                    // Column 3 of the shared business sheet tags each row's section. Only rows
                    // tagged exactly "44AD" go into this list, so 44ADA rows are not picked up
                    // here.
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADRow, 3].Text, "44AD", false) == 0)
                    {
                        ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adJson item = new ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adJson();
                        // Every en dash is removed from the name (column 1) and the description
                        // (column 2), all occurrences from position 1. For example, "Trade –
                        // retail" becomes "Trade  retail". The code in column 0 is copied as is.
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADRow, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.NameOfBusiness = cellText;
                        item.CodeAD = this.sprNatureOfBusiness_Sheet1.Cells[bus44ADRow, 0].Text;
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADRow, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.Description = cellText;
                        json.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(item);
                    }
                    bus44ADRow++;
                }
            }
            // The 44AD turnover and income figures are always written, as 0 when empty, even when
            // no 44AD list was built.
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = new ITR4_24MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson();
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOver = (long)Math.Round(Conversion.Val(this.txtGTO44AD.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = (long)Math.Round(Conversion.Val(this.txtGTOaccount.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOverInCash = (long)Math.Round(Conversion.Val(this.txtGTOCash.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = (long)Math.Round(Conversion.Val(this.txtGTOother.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = (long)Math.Round(Conversion.Val(this.txtGTO6Per.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = (long)Math.Round(Conversion.Val(this.txtGTO8Per.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = (long)Math.Round(Conversion.Val(this.txtTotal44AD.Text));
            // The 44ADA list is gated on the gross receipts box, not on the 44ADA income box. Its
            // rows must be tagged exactly "44ADA".
            if ((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(this.txtGTO44ADA.Text) > 0.0))
            {
                json.ITR.ITR4.ScheduleBP.NatOfBus44ADA = new List<ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson>();
                bus44ADAEnd = this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                bus44ADARow = 0;
                while (bus44ADARow <= bus44ADAEnd)
                {
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADARow, 3].Text, "44ADA", false) == 0)
                    {
                        ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson item = new ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson();
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADARow, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.NameOfBusiness = cellText;
                        item.CodeADA = this.sprNatureOfBusiness_Sheet1.Cells[bus44ADARow, 0].Text;
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44ADARow, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.Description = cellText;
                        json.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(item);
                    }
                    bus44ADARow++;
                }
            }
            // The 44ADA receipts and income figures are always written.
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = new ITR4_24MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson();
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = (long)Math.Round(Conversion.Val(this.txtGTO44ADA.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverBank44ADA = (long)Math.Round(Conversion.Val(this.txtGTO44ADAaccount.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA = (long)Math.Round(Conversion.Val(this.txtGTO44ADACash.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA = (long)Math.Round(Conversion.Val(this.txtGTO44ADAOther.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = (long)Math.Round(Conversion.Val(this.txt44ADA.Text));
            // The 44AE list is gated on the heavy-vehicle income and takes rows tagged "44AE",
            // with the same dash cleaning.
            if ((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0) & (Conversion.Val(this.txtPIncFrmHVehicles.Text) > 0.0))
            {
                json.ITR.ITR4.ScheduleBP.NatOfBus44AE = new List<ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson>();
                bus44AEEnd = this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                bus44AERow = 0;
                while (bus44AERow <= bus44AEEnd)
                {
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[bus44AERow, 3].Text, "44AE", false) == 0)
                    {
                        ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson item = new ITR4_24MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson();
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44AERow, 1].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.NameOfBusiness = cellText;
                        item.CodeAE = this.sprNatureOfBusiness_Sheet1.Cells[bus44AERow, 0].Text;
                        cellText = Strings.Replace(this.sprNatureOfBusiness_Sheet1.Cells[bus44AERow, 2].Text, "–", "", 1, -1, CompareMethod.Binary);
                        item.Description = cellText;
                        json.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(item);
                    }
                    bus44AERow++;
                }
            }
            // Vehicle rows map column 0 to the registration number, 1 to the owned/leased/hired
            // flag, 2 to tonnage, 3 to holding period and 4 to presumptive income.
            if (this.spr44AE_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = new List<ITR4_24MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson>();
                vehicleEnd = this.spr44AE_Sheet1.NonEmptyRowCount - 1;
                vehicleRow = 0;
                while (vehicleRow <= vehicleEnd)
                {
                    ITR4_24MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson item = new ITR4_24MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson();
                    item.RegNumberGoodsCarriage = this.spr44AE_Sheet1.Cells[vehicleRow, 0].Text;
                    // The ownership flag is taken from the cell Value, so it is whatever value the
                    // grid holds for that choice.
                    item.OwnedLeasedHiredFlag = Conversions.ToString(this.spr44AE_Sheet1.Cells[vehicleRow, 1].Value);
                    item.TonnageCapacity = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr44AE_Sheet1.Cells[vehicleRow, 2].Value)));
                    item.HoldingPeriod = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr44AE_Sheet1.Cells[vehicleRow, 3].Value)));
                    item.PresumptiveIncome = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr44AE_Sheet1.Cells[vehicleRow, 4].Value)));
                    json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(item);
                    vehicleRow++;
                }
            }
            // The 44AE totals block is always present.
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = new ITR4_24MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson();
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = (long)Math.Round(Conversion.Val(this.txtPIncFrmHVehicles.Text));
            // Salary and interest paid by the firm is written only when the status is "Firm".
            if (this.cboStatus.Text == "Firm")
            {
                json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = (long)Math.Round(Conversion.Val(this.txtSalaryInterestPaid.Text));
            }
            // The total presumptive income and the business income come from their own boxes.
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = (long)Math.Round(Conversion.Val(this.txtTotal44AE.Text));
            json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = (long)Math.Round(Conversion.Val(this.txtTotalBP.Text));
            // GST rows are written only when that sheet has rows, with the GSTIN from column 0 and
            // the turnover from column 1. The total comes from txtGSTTot.
            if (this.sprGST_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = new List<ITR4_24MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson>();
                gstEnd = this.sprGST_Sheet1.NonEmptyRowCount - 1;
                gstRow = 0;
                while (gstRow <= gstEnd)
                {
                    ITR4_24MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson item = new ITR4_24MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson();
                    item.GSTINNo = this.sprGST_Sheet1.Cells[gstRow, 0].Text;
                    item.AmtTurnGrossRcptGSTIN = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprGST_Sheet1.Cells[gstRow, 1].Value)));
                    json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(item);
                    gstRow++;
                }
                json.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = (long)Math.Round(Conversion.Val(this.txtGSTTot.Text));
            }
            // In the financial particulars, most items are written only when non-zero and are
            // otherwise left at the object's default. Sundry creditors, inventories, sundry
            // debtors, cash in hand and both totals are always written.
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = new ITR4_24MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson();
            // A negative value also counts as non-zero and is written.
            if (Conversion.Val(this.txtFinPartner.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = (long)Math.Round(Conversion.Val(this.txtFinPartner.Text));
            }
            if (Conversion.Val(this.txtFinSecured.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = (long)Math.Round(Conversion.Val(this.txtFinSecured.Text));
            }
            if (Conversion.Val(this.txtFinUnsecured.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = (long)Math.Round(Conversion.Val(this.txtFinUnsecured.Text));
            }
            if (Conversion.Val(this.txtFinAdvance.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = (long)Math.Round(Conversion.Val(this.txtFinAdvance.Text));
            }
            // Sundry creditors is written even when it is 0.
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = (long)Math.Round(Conversion.Val(this.txtFinSundryCre.Text));
            if (Conversion.Val(this.txtFinLia.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = (long)Math.Round(Conversion.Val(this.txtFinLia.Text));
            }
            // The totals are copied from the form, not added up from the items above.
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = (long)Math.Round(Conversion.Val(this.txtFinTotCapi.Text));
            if (Conversion.Val(this.txtFinFixed.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = (long)Math.Round(Conversion.Val(this.txtFinFixed.Text));
            }
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = (long)Math.Round(Conversion.Val(this.txtFinInventory.Text));
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = (long)Math.Round(Conversion.Val(this.txtFinDebtors.Text));
            if (Conversion.Val(this.txtFinBankBalance.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = (long)Math.Round(Conversion.Val(this.txtFinBankBalance.Text));
            }
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = (long)Math.Round(Conversion.Val(this.txtFinCash.Text));
            if (Conversion.Val(this.txtFinLoans.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = (long)Math.Round(Conversion.Val(this.txtFinLoans.Text));
            }
            if (Conversion.Val(this.txtFinOtherAsset.Text) != 0.0)
            {
                json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = (long)Math.Round(Conversion.Val(this.txtFinOtherAsset.Text));
            }
            json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = (long)Math.Round(Conversion.Val(this.txtFinTotAsset.Text));
            // Each tax payment row gives one entry, with BSR code (column 1), date (column 2),
            // challan serial number (column 3) and amount (column 4). The total comes from
            // txtTotAdvTxAmt.
            if (this.sprTaxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.ScheduleIT = new ITR4_24MainJson.ITRJson.ScheduleitJson();
                json.ITR.ITR4.ScheduleIT.TaxPayment = new List<ITR4_24MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon>();
                paymentEnd = this.sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
                paymentRow = 0;
                while (paymentRow <= paymentEnd)
                {
                    ITR4_24MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon item = new ITR4_24MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon();
                    // The payment type in column 0 is included only when blnSaveReturn is true, so
                    // the two output modes differ in this field.
                    if (blnSaveReturn)
                    {
                        item.PaymentType = this.sprTaxPayment_Sheet1.Cells[paymentRow, 0].Text;
                    }
                    item.BSRCode = this.sprTaxPayment_Sheet1.Cells[paymentRow, 1].Text;
                    if (Information.IsDate(this.sprTaxPayment_Sheet1.Cells[paymentRow, 2].Text))
                    {
                        item.DateDep = Strings.Format((DateTime)Conversions.ToDate(this.sprTaxPayment_Sheet1.Cells[paymentRow, 2].Text), "yyyy-MM-dd");
                    }
                    // An empty serial cell gives 0. Any other text is converted with
                    // Conversions.ToLong, which throws on non-numeric text.
                    item.SrlNoOfChaln = Conversions.ToLong(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(this.sprTaxPayment_Sheet1.Cells[paymentRow, 3].Text, "", false) == 0, 0, this.sprTaxPayment_Sheet1.Cells[paymentRow, 3].Text)));
                    item.Amt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTaxPayment_Sheet1.Cells[paymentRow, 4].Value)));
                    json.ITR.ITR4.ScheduleIT.TaxPayment.Add(item);
                    paymentRow++;
                }
                // The total is set after the loop, whether or not the row amounts add up to it.
                json.ITR.ITR4.ScheduleIT.TotalTaxPayments = (long)Math.Round(Conversion.Val(this.txtTotAdvTxAmt.Text));
            }
            // The TCS rows map TAN (column 0), collector name (1), 26AS amount (2), total TCS (3)
            // and the amount claimed this year (4).
            if (this.sprTCS_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.ScheduleTCS = new ITR4_24MainJson.ITRJson.ScheduletcsJson();
                json.ITR.ITR4.ScheduleTCS.TCS = new List<ITR4_24MainJson.ITRJson.ScheduletcsJson.TCSJson>();
                tcsEnd = this.sprTCS_Sheet1.NonEmptyRowCount - 1;
                tcsRow = 0;
                while (tcsRow <= tcsEnd)
                {
                    ITR4_24MainJson.ITRJson.ScheduletcsJson.TCSJson item = new ITR4_24MainJson.ITRJson.ScheduletcsJson.TCSJson();
                    item.EmployerOrDeductorOrCollectDetl = new ITR4_24MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    item.EmployerOrDeductorOrCollectDetl.TAN = this.sprTCS_Sheet1.Cells[tcsRow, 0].Text;
                    item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = this.sprTCS_Sheet1.Cells[tcsRow, 1].Text;
                    item.Amtfrom26AS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[tcsRow, 2].Value)));
                    item.TotalTCS = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[tcsRow, 3].Value)));
                    item.AmtTCSClaimedThisYear = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[tcsRow, 4].Value)));
                    json.ITR.ITR4.ScheduleTCS.TCS.Add(item);
                    tcsRow++;
                }
                json.ITR.ITR4.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(this.txtTCSTotAmtClaimed.Text));
            }
            // The salary TDS rows map TAN (column 0), employer name (1), salary chargeable (2) and
            // TDS (3). The total comes from txtTotTaxDeductedFrmSal.
            if (this.sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.TDSonSalaries = new ITR4_24MainJson.ITRJson.TdsonsalariesJson();
                json.ITR.ITR4.TDSonSalaries.TDSonSalary = new List<ITR4_24MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson>();
                tdsSalEnd = this.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1;
                tdsSalRow = 0;
                while (tdsSalRow <= tdsSalEnd)
                {
                    ITR4_24MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson item = new ITR4_24MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson();
                    item.EmployerOrDeductorOrCollectDetl = new ITR4_24MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    item.EmployerOrDeductorOrCollectDetl.TAN = this.sprTDSOnSalary_Sheet1.Cells[tdsSalRow, 0].Text;
                    item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = this.sprTDSOnSalary_Sheet1.Cells[tdsSalRow, 1].Text;
                    item.IncChrgSal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnSalary_Sheet1.Cells[tdsSalRow, 2].Value)));
                    item.TotalTDSSal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnSalary_Sheet1.Cells[tdsSalRow, 3].Value)));
                    json.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(item);
                    tdsSalRow++;
                }
                json.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = (long)Math.Round(Conversion.Val(this.txtTotTaxDeductedFrmSal.Text));
            }
            // Each row of TDS on income other than salary maps TAN (column 0), deducted, claimed,
            // gross amount, head of income and carried-forward credit (columns 3 to 7).
            if (this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.TDSonOthThanSals = new ITR4_24MainJson.ITRJson.TdsonoththansalsJson();
                json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = new List<ITR4_24MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson>();
                tdsOthEnd = this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1;
                tdsOthRow = 0;
                while (tdsOthRow <= tdsOthEnd)
                {
                    ITR4_24MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson item = new ITR4_24MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson();
                    item.TANOfDeductor = this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 0].Text;
                    // The year (column 1) and the brought-forward amount (column 2) are written
                    // only when column 2 holds a non-zero amount. A blank or zero cell leaves both
                    // unset.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 2].Value)) != 0.0)
                    {
                        item.DeductedYr = Conversions.ToString(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 1].Value);
                        item.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 2].Value)));
                    }
                    item.TDSDeducted = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 3].Value)));
                    item.TDSClaimed = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 4].Value)));
                    item.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 5].Value)));
                    item.HeadOfIncome = Conversions.ToString(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 6].Value);
                    item.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDSOnOthThanSal_Sheet1.Cells[tdsOthRow, 7].Value)));
                    json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(item);
                    tdsOthRow++;
                }
                json.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(this.txtTotAmtClaimed.Text));
            }
            // The tenant TDS rows use the same layout shifted one column right. Column 0 is the
            // tenant PAN and column 1 the optional Aadhaar.
            if (this.sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
            {
                json.ITR.ITR4.ScheduleTDS3Dtls = new ITR4_24MainJson.ITRJson.Scheduletds3dtlsJson();
                json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = new List<ITR4_24MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson>();
                tds26QCEnd = this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
                tds26QCRow = 0;
                while (tds26QCRow <= tds26QCEnd)
                {
                    ITR4_24MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson item = new ITR4_24MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson();
                    item.PANofTenant = this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 0].Text;
                    // The tenant Aadhaar is written only when column 1 is not empty.
                    if (Operators.CompareString(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 1].Text, "", false) != 0)
                    {
                        item.AadhaarofTenant = this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 1].Text;
                    }
                    // As before, the year and the brought-forward amount are written only when the
                    // brought-forward cell (column 3) is non-zero.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 3].Value)) != 0.0)
                    {
                        item.DeductedYr = Conversions.ToString(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 2].Value);
                        item.BroughtFwdTDSAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 3].Value)));
                    }
                    item.TDSDeducted = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 4].Value)));
                    item.TDSClaimed = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 5].Value)));
                    item.GrossAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 6].Value)));
                    item.HeadOfIncome = Conversions.ToString(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 7].Value);
                    item.TDSCreditCarriedFwd = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[tds26QCRow, 8].Value)));
                    json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(item);
                    tds26QCRow++;
                }
                json.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = (long)Math.Round(Conversion.Val(this.txtTDS26QC.Text));
            }
            // The whole object graph is serialized with JsonConvert's default settings. Sections
            // left null above are handled by those settings and by any attributes on the
            // ITR4_24MainJson classes.
            string jsonText = JsonConvert.SerializeObject(json);
            // WriteAllText creates the file or replaces its contents, so an existing file at
            // streRF is overwritten.
            File.WriteAllText(streRF, jsonText);
            // When blnSaveReturn is false, the file just written is handed to
            // TPITRMod1.ConvertJSONToString with form number 4, and the method returns null.
            if (!blnSaveReturn)
            {
                TPITRMod1.ConvertJSONToString(streRF, 4);
                blnSaveReturn = false;
                return null;
            }
            // When blnSaveReturn is true, the file is left as written and the method returns
            // "True", the string form of the boolean.
            return Conversions.ToString(true);
        }
    }
}
