/*
 * Reads the return form's text boxes, combo boxes and grids and copies their values into a nested
 * ITR4U_24MainJson object, which is then serialized with Newtonsoft.Json and written to the path
 * passed in. GenerateJson, the one method here, builds that tree from the top down: creation info,
 * personal details, filing status, income and deductions, tax computation and payment, refund
 * banks, the 80G, 80D, 80DD, 80U and 80GGC schedules, exempt income, verification, the business
 * schedule, the tax-payment and TDS/TCS schedules, and finally Part A and Part B for updating
 * income. Amounts are taken from the on-screen boxes and grids, parsed with Conversion.Val and
 * rounded to whole numbers, but no total is recomputed here. The method shares the fields
 * filePath, i and blnSaveReturn with the rest of the form. blnSaveReturn decides whether
 * tax-payment rows carry a payment type and whether the written file is handed to
 * TPITRMod1.ConvertJSONToString afterwards.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using Newtonsoft.Json;
using BriteRex.API21;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        /// <summary>
        /// Fills the ITR4U_24MainJson tree from the form, serializes it and writes it to streRF.
        /// When blnSaveReturn is true it returns the string "True" straight after writing.
        /// Otherwise it passes the file to TPITRMod1.ConvertJSONToString with form number 4, clears
        /// blnSaveReturn and returns null. Text that reaches Conversions.ToLong without being a
        /// number throws, and because nothing here catches that exception the file is not written
        /// in that case.
        /// </summary>
        private string GenerateJson(string streRF)
        {
            // Stays null unless the save path below replaces it, so a normal export returns null
            // to its caller.
            string GenerateJsonRet = default;
            // Each loop below stores its upper bound in one of these when the loop starts, so a
            // grid's NonEmptyRowCount is read once per loop. The loop counter itself is the class
            // field i, not a local.
            int loopTo, loopTo1, loopTo2, loopTo3, loopTo4, loopTo5, loopTo6, loopTo7, loopTo8, loopTo9, loopTo10;
            int loopTo11, loopTo12, loopTo13, loopTo14, loopTo15, loopTo16, loopTo17, loopTo18, loopTo19, loopTo20;
            int loopTo21, loopTo22, loopTo23, loopTo24, loopTo25, loopTo26, loopTo27, loopTo28;
            // The output path is kept in the form's filePath field, and the same path is used for
            // the write at the end.
            this.filePath = streRF;

            // The root object. Each nested section object has to be created before its properties
            // are set, because assigning through a null section would throw a
            // NullReferenceException.
            ITR4U_24MainJson objJU = new ITR4U_24MainJson();
            objJU.ITR = new ITR4U_24MainJson.ITRJson();
            objJU.ITR.ITR4 = new ITR4U_24MainJson.ITRJson.ITR4Json();
            objJU.ITR.ITR4.CreationInfo = new ITR4U_24MainJson.ITRJson.CreationinfoJson();
            // The version comes from the running application's product version. The
            // creating-software ID and the JSON-creator ID both come from TPITRMod1.strSWID.
            objJU.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            objJU.ITR.ITR4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            objJU.ITR.ITR4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            // Stamped with the current local date in yyyy-MM-dd form. Every date written into this
            // JSON uses that same pattern.
            objJU.ITR.ITR4.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
            // Left unset when the box is blank or holds only spaces, because Trim reduces both to
            // an empty string.
            if (Strings.Trim(txtIntermediaryCity.Text) != "")
            {
                objJU.ITR.ITR4.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
            }

            // The digest is set to a single dash here; this method computes no digest.
            objJU.ITR.ITR4.CreationInfo.Digest = "-";
            objJU.ITR.ITR4.Form_ITR4 = new ITR4U_24MainJson.ITRJson.Form_ITR4JSON();
            // The form name and description are fixed strings and are not read from any control.
            objJU.ITR.ITR4.Form_ITR4.FormName = "ITR-4";
            objJU.ITR.ITR4.Form_ITR4.Description = @"For Indls having Income from Salary, Pension, family pension and Interest";
            // Takes the first four characters of TPITRMod1.strAY. Strings.Mid is 1-based, so start
            // 1 with length 4 matches the Strings.Left call used for Part A further down.
            objJU.ITR.ITR4.Form_ITR4.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            objJU.ITR.ITR4.PersonalInfo = new ITR4U_24MainJson.ITRJson.PersonalInfoJson();
            objJU.ITR.ITR4.PersonalInfo.AssesseeName = new ITR4U_24MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON();
            // Name parts and PAN are trimmed. Empty boxes give empty strings rather than leaving
            // these fields unset.
            objJU.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            objJU.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            objJU.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            objJU.ITR.ITR4.PersonalInfo.PAN = Strings.Trim(txtPAN.Text);
            objJU.ITR.ITR4.PersonalInfo.Address = new ITR4U_24MainJson.ITRJson.PersonalInfoJson.AddressJSON();
            // Each address line is copied from its own box after trimming, one box per JSON field.
            objJU.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            objJU.ITR.ITR4.PersonalInfo.Address.ResidenceName = Strings.Trim(txtAddress2.Text);
            objJU.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            objJU.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            objJU.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            // State and country text go through TPITRMod1 helpers, and only the codes they return
            // are stored, so the combo text itself never reaches the JSON.
            objJU.ITR.ITR4.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            objJU.ITR.ITR4.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // Conversion.Val skips spaces and stops at the first character it cannot read as part
            // of a number, so "400 001" becomes 400001 and an empty box becomes 0. Math.Round then
            // rounds half to even before the cast to long.
            objJU.ITR.ITR4.PersonalInfo.Address.PinCode = (long)System.Math.Round(Conversion.Val(txtPIN.Text));
            // The non-short-circuit & evaluates both comparisons. For an India address neither
            // branch runs and ZipCode stays unset. For any other country, an empty zip box is
            // written as six X characters and a filled one is copied untrimmed.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & string.Compare(txtZipCode.Text, "") == 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX";
            }
            else if (Strings.UCase(cboCountry.Text) != "INDIA" & string.Compare(txtZipCode.Text, "") != 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Address.ZipCode = txtZipCode.Text;
            }

            // The phone block is only created when the phone box has non-space text; the STD code
            // alone does not create it.
            if (string.Compare(txtPhoneNo.Text.Trim(), "") != 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Address.Phone = new ITR4U_24MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson();
                objJU.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = (long)System.Math.Round(Conversion.Val(txtSTDCode.Text));
                // The number goes through Val and back to text, which drops leading zeros and
                // inner spaces: "022 123" becomes 22123 and is stored as "22123".
                objJU.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Conversions.ToString(Conversion.Val(Strings.Trim(txtPhoneNo.Text)));
            }

            // The primary mobile number and its country code are always written, as 0 when their
            // boxes are empty or not numeric.
            objJU.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = (long)System.Math.Round(Conversion.Val(txtMobCon.Text));
            objJU.ITR.ITR4.PersonalInfo.Address.MobileNo = (long)System.Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The second mobile pair is added only when the box is not exactly empty. The check
            // compares untrimmed text, so a box holding only spaces still adds the pair, which Val
            // then reads as 0.
            if (string.Compare(txtMobileNo2.Text, "") != 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = (long)System.Math.Round(Conversion.Val(txtMobCon1.Text));
                objJU.ITR.ITR4.PersonalInfo.Address.MobileNoSec = (long)System.Math.Round(Conversion.Val(Strings.Trim(txtMobileNo2.Text)));
            }

            objJU.ITR.ITR4.PersonalInfo.Address.EmailAddress = Strings.Trim(txtEmail.Text);
            // The secondary email is always assigned, as an empty string when the box is blank.
            objJU.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmailAddressSec.Text);
            // IsDate guards the conversion, so an empty or incomplete masked date leaves DOB unset
            // instead of making Conversions.ToDate throw.
            if (Information.IsDate(mskDOB.Text))
            {
                objJU.ITR.ITR4.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }

            // When the combo text contains a colon, the trimmed part after the first colon is the
            // code, so "Label : CODE" gives "CODE". Blank text gives "NA". Text with no colon
            // leaves the category unset.
            if (cboEmployerCategory.Text.Contains(":"))
            {
                objJU.ITR.ITR4.PersonalInfo.EmployerCategory = Strings.Trim(cboEmployerCategory.Text.Split(':')[1]);
            }
            else if (string.Compare(cboEmployerCategory.Text, "") == 0)
            {
                objJU.ITR.ITR4.PersonalInfo.EmployerCategory = "NA";
            }

            // Exact, case-sensitive matches: "HUF" gives H, "Firm" gives F, and anything else,
            // including blank, gives I.
            if (string.Compare(cboStatus.Text, "HUF") == 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Status = "H";
            }
            else if (string.Compare(cboStatus.Text, "Firm") == 0)
            {
                objJU.ITR.ITR4.PersonalInfo.Status = "F";
            }
            else
            {
                objJU.ITR.ITR4.PersonalInfo.Status = "I";
            }

            // The Aadhaar number and the enrolment ID are each copied as typed, untrimmed, and
            // only when their box is not empty.
            if (string.Compare(txtAadharNo.Text, "") != 0)
            {
                objJU.ITR.ITR4.PersonalInfo.AadhaarCardNo = txtAadharNo.Text;
            }

            if (string.Compare(txtAadharId.Text, "") != 0)
            {
                objJU.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId = txtAadharId.Text;
            }

            objJU.ITR.ITR4.FilingStatus = new ITR4U_24MainJson.ITRJson.FilingstatusJson();
            // A blank return-code combo falls back to section 21.
            if (string.Compare(cboReturnCode.Text, "") == 0)
            {
                objJU.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong("21");
            }
            else
            {
                // The section is the text before the first dash, so "12-..." gives 12.
                // Interaction.IIf evaluates both branches, so the Split always runs. A leading
                // part that is not a number makes Conversions.ToLong throw.
                objJU.ITR.ITR4.FilingStatus.ReturnFileSec = Conversions.ToLong(Interaction.IIf(cboReturnCode.Text == null, "21", Strings.Split(cboReturnCode.Text, "-", -1, Constants.vbBinaryCompare)[0]));
            }

            // The regime combo is mapped by position, not by text. Index 0 gives Y, 1 gives B and
            // 2 gives N; no selection (-1) or any later index gives NA. Reordering the combo's
            // items therefore changes what is written.
            if (cboOutNewTax.SelectedIndex == 0)
            {
                objJU.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "Y";
            }
            else if (cboOutNewTax.SelectedIndex == 1)
            {
                objJU.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "B";
            }
            else if (cboOutNewTax.SelectedIndex == 2)
            {
                objJU.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "N";
            }
            else
            {
                objJU.ITR.ITR4.FilingStatus.OptOutNewTaxRegime = "NA";
            }

            // This test reads the combo's text rather than its index. The Form 10-IEA date and
            // acknowledgement are written only when the shown item contains "Yes".
            if (cboOutNewTax.Text.Contains("Yes"))
            {
                if (Information.IsDate(mskForm10IEADate.Text))
                {
                    objJU.ITR.ITR4.FilingStatus.Form10IEADate = Strings.Format(Conversions.ToDate(mskForm10IEADate.Text), "yyyy-MM-dd");
                }

                // The acknowledgement number is parsed with Conversions.ToLong, so text in the box
                // that is not a number throws here.
                if (string.Compare(Strings.Trim(txtForm10IEAAckNo.Text), "") != 0)
                {
                    objJU.ITR.ITR4.FilingStatus.Form10IEAAckNo = Conversions.ToLong(Strings.Trim(txtForm10IEAAckNo.Text));
                }
            }

            // The seventh-proviso flags, amounts and clause iv rows are written only when this
            // combo reads exactly "Yes". Otherwise only the N flag is set and the sub-fields stay
            // unset.
            if (string.Compare(cboSevenProvo.Text, "Yes") == 0)
            {
                objJU.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y";
                // The non-short-circuit | makes the deposit flag Y when either the combo says
                // "Yes" or the amount is above zero. A typed amount of 50 with the combo on "No"
                // still gives Y with amount 50. The amount itself is only written together with a
                // Y flag.
                if (string.Compare(cboDiposited1Crore.Text, "Yes") == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0)
                {
                    objJU.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    objJU.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = (long)System.Math.Round(Conversion.Val(txtDiposited1Crore.Text));
                }
                else
                {
                    objJU.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }

                // Unlike the deposit test, the travel and electricity flags follow the combo
                // alone. An amount typed while the combo is not "Yes" is not written.
                if (string.Compare(cboTravelExpenses.Text, "Yes") == 0)
                {
                    objJU.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    objJU.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = (long)System.Math.Round(Conversion.Val(txtTravelExpenses.Text));
                }
                else
                {
                    objJU.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }

                if (string.Compare(cboElectric.Text, "Yes") == 0)
                {
                    objJU.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    objJU.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = (long)System.Math.Round(Conversion.Val(txtElectric.Text));
                }
                else
                {
                    objJU.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }

                if (string.Compare(cboclauseiv7provisio139i.Text, "Yes") == 0)
                {
                    objJU.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    objJU.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "N";
                }

                // Clause iv rows are read from the grid only inside the Yes branch. Column 0 holds
                // the nature text and column 1 the amount, which is rounded to a whole number.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls = new List<ITR4U_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                    for (i = 0, loopTo = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                    {
                        var objclauseiv7 = new ITR4U_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                        objclauseiv7.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        objclauseiv7.clauseiv7provisio139iAmount = (long)System.Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                        objJU.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls.Add(objclauseiv7);
                    }
                }
            }
            else
            {
                objJU.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N";
            }

            // The receipt number and the notice number are trimmed, and each is written only when
            // it contains non-space text.
            if (string.Compare(txtAcknowNo.Text.Trim(), "") != 0)
            {
                objJU.ITR.ITR4.FilingStatus.ReceiptNo = Strings.Trim(txtAcknowNo.Text);
            }

            if (string.Compare(txtNoticeNo.Text.Trim(), "") != 0)
            {
                objJU.ITR.ITR4.FilingStatus.NoticeNo = Strings.Trim(txtNoticeNo.Text);
            }

            // Each date field below is written only when its text parses as a date, so a blank
            // mask leaves the field out instead of failing.
            if (Information.IsDate(txtRetDate.Text))
            {
                objJU.ITR.ITR4.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
            }

            if (Information.IsDate(mskNoticeDate.Text))
            {
                objJU.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }

            // The representative block exists only under "Yes". The capacity is the first
            // character of the combo text, upper-cased, so "representative" gives "R"; a blank
            // combo gives an empty string. The address is copied untrimmed and the PAN is
            // upper-cased.
            if (string.Compare(cboAsseseeRepFlg.Text, "Yes") == 0)
            {
                objJU.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y";
                objJU.ITR.ITR4.FilingStatus.AssesseeRep = new ITR4U_24MainJson.ITRJson.AssesseeRepJson();
                objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Strings.Trim(txtReprName.Text);
                if (string.Compare(cboRepCapacity.Text, "") != 0)
                {
                    objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                }
                else
                {
                    objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "";
                }

                objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text;
                objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = Strings.UCase(mskReprPAN.Text);
                objJU.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = Strings.Trim(txtReprAadhar.Text);
            }
            else
            {
                objJU.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N";
            }

            // The due date comes from the combo's text, so it is written only when the shown text
            // is a valid date.
            if (Information.IsDate(cboITRDueDate.Text))
            {
                objJU.ITR.ITR4.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            }

            // From here the income figures are copied from their on-screen boxes; none of the
            // totals is recomputed in this method.
            objJU.ITR.ITR4.IncomeDeductions = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson();
            objJU.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = (long)System.Math.Round(Conversion.Val(txtBusinessIncome.Text));
            // Gross salary adds the three raw values and rounds once. So 100.4 + 200.4 + 0.4 =
            // 301.2 gives 301, while the three parts written below round to 100, 200 and 0. The
            // total can therefore differ from the sum of the written parts when the boxes hold
            // fractions.
            objJU.ITR.ITR4.IncomeDeductions.GrossSalary = (long)System.Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text));
            objJU.ITR.ITR4.IncomeDeductions.Salary = (long)System.Math.Round(Conversion.Val(txtSal.Text));
            objJU.ITR.ITR4.IncomeDeductions.PerquisitesValue = (long)System.Math.Round(Conversion.Val(txtSalPer.Text));
            objJU.ITR.ITR4.IncomeDeductions.ProfitsInSalary = (long)System.Math.Round(Conversion.Val(txtSalLieu.Text));
            objJU.ITR.ITR4.IncomeDeductions.IncomeNotified89A = (long)System.Math.Round(Conversion.Val(txtSalNotified89A.Text));
            // The per-country 89A list is built only when the notified amount is above zero. Then
            // every non-empty grid row is taken, with the country code in column 0 and the amount
            // in column 1.
            if (Conversion.Val(txtSalNotified89A.Text) > 0)
            {
                objJU.ITR.ITR4.IncomeDeductions.IncomeNotified89AType = new List<ITR4U_24MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson>();
                for (i = 0, loopTo1 = sprSal89A_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
                {
                    var objinc89a = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson();
                    objinc89a.NOT89ACountrycode = Conversions.ToString(sprSal89A_Sheet1.Cells[i, 0].Value);
                    objinc89a.NOT89AAmount = (long)System.Math.Round(Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
                    objJU.ITR.ITR4.IncomeDeductions.IncomeNotified89AType.Add(objinc89a);
                }
            }

            objJU.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A = (long)System.Math.Round(Conversion.Val(txtSalOthNotified89A.Text));
            // Allowance rows whose column 0 text starts with "Sec" keep that cell's value as the
            // code. Any other row is written as OTH, with its description from column 1. The
            // amount always comes from column 2, and the total comes from txtSalAllow rather than
            // from the rows.
            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json();
                objJU.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR4U_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson>();
                for (i = 0, loopTo2 = sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
                {
                    var objAllwance = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson();
                    if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                    {
                        objAllwance.SalNatureDesc = Conversions.ToString(sprSalAllowance_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        objAllwance.SalNatureDesc = "OTH";
                        objAllwance.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                    }

                    objAllwance.SalOthAmount = (long)System.Math.Round(Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                    objJU.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(objAllwance);
                }

                objJU.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)System.Math.Round(Conversion.Val(txtSalAllow.Text));
            }

            objJU.ITR.ITR4.IncomeDeductions.Increliefus89A = (long)System.Math.Round(Conversion.Val(txtIncreliefus89A.Text));
            objJU.ITR.ITR4.IncomeDeductions.NetSalary = (long)System.Math.Round(Conversion.Val(txtSalNet.Text));
            // As with gross salary, the section 16 total is rounded once after adding the three
            // raw values, so it need not equal the sum of the three rounded parts below.
            objJU.ITR.ITR4.IncomeDeductions.DeductionUs16 = (long)System.Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
            objJU.ITR.ITR4.IncomeDeductions.DeductionUs16ia = (long)System.Math.Round(Conversion.Val(txtSal16iaDed.Text));
            objJU.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = (long)System.Math.Round(Conversion.Val(txtSal16iiDed.Text));
            objJU.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = (long)System.Math.Round(Conversion.Val(txtSal16iiiDed.Text));
            objJU.ITR.ITR4.IncomeDeductions.IncomeFromSal = (long)System.Math.Round(Conversion.Val(txtSalIncome.Text));
            // TypeOfHP is set only when some house-property figure is non-zero or a type is
            // chosen. The type is the first character of the combo text; a blank combo with
            // non-zero figures gives an empty string.
            if (Conversion.Val(txtHouseIncome.Text) != 0 | Conversion.Val(txtHpInterest.Text) != 0 | Conversion.Val(txtHPRent.Text) != 0 | string.Compare(cboHPType.Text, "") != 0)
            {
                if (string.Compare(cboHPType.Text, "") == 0)
                {
                    objJU.ITR.ITR4.IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    objJU.ITR.ITR4.IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }
            }

            // The house-property amounts themselves are always written, as 0 when blank, whether
            // or not TypeOfHP was set.
            objJU.ITR.ITR4.IncomeDeductions.GrossRentReceived = (long)System.Math.Round(Conversion.Val(txtHPRent.Text));
            objJU.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = (long)System.Math.Round(Conversion.Val(txtHPMuncipal.Text));
            objJU.ITR.ITR4.IncomeDeductions.AnnualValue = (long)System.Math.Round(Conversion.Val(txtHPAnnu.Text));
            objJU.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = (long)System.Math.Round(Conversion.Val(txtHP30.Text));
            objJU.ITR.ITR4.IncomeDeductions.InterestPayable = (long)System.Math.Round(Conversion.Val(txtHpInterest.Text));
            objJU.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)System.Math.Round(Conversion.Val(txtHPUnrealiseRent.Text));
            objJU.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = (long)System.Math.Round(Conversion.Val(txtHouseIncome.Text));
            objJU.ITR.ITR4.IncomeDeductions.IncomeOthSrc = (long)System.Math.Round(Conversion.Val(txtOtherIncom.Text));
            // Each other-source row becomes one entry whose nature is chosen by column 0. NOT89A
            // rows also carry a one-item country list. Other codes except OTH are copied as they
            // are. OTH rows add their column 1 description. The amount always comes from column 2.
            if (sprOS_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.IncomeDeductions.OthersInc = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson();
                objJU.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype>();
                for (i = 0, loopTo3 = sprOS_Sheet1.NonEmptyRowCount - 1; i <= loopTo3; i++)
                {
                    var objOIDO = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype();
                    // ConditionalCompareObjectEqual with false compares the cell value as binary
                    // text, so the match is case-sensitive and "not89a" is not treated as NOT89A.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                    {
                        objOIDO.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                        objOIDO.NOT89A = new List<ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson>();
                        var nc89a = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson();
                        // The country code is the trimmed text before the first dash when the cell
                        // has one, so "AB - Name" gives "AB". Without a dash the whole cell is
                        // used untrimmed.
                        if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                        {
                            nc89a.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                        }
                        else
                        {
                            nc89a.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        nc89a.NOT89AAmount = (long)System.Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                        objOIDO.NOT89A.Add(nc89a);
                    }
                    else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                    {
                        objOIDO.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        objOIDO.OthSrcNatureDesc = "OTH";
                        objOIDO.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                    }

                    objOIDO.OthSrcOthAmount = (long)System.Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                    objJU.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(objOIDO);
                    // The entry is already in the list, and the list holds a reference, so setting
                    // DividendInc now still shows in the output. Any DIV row gets the five-period
                    // breakdown from row 0, columns 1 to 5, of the accrual grid.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false))
                    {
                        objOIDO.DividendInc = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson();
                        objOIDO.DividendInc.DateRange = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon();
                        objOIDO.DividendInc.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
                        objOIDO.DividendInc.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
                        objOIDO.DividendInc.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
                        objOIDO.DividendInc.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
                        objOIDO.DividendInc.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
                    }

                    // NOT89A rows take their breakdown from row 1 of the same accrual grid, and
                    // these values are cast to int rather than long.
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                    {
                        objOIDO.NOT89AInc = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson();
                        objOIDO.NOT89AInc.DateRange = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson.DaterangeJSon();
                        objOIDO.NOT89AInc.DateRange.Upto15Of6 = (int)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
                        objOIDO.NOT89AInc.DateRange.Upto15Of9 = (int)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
                        objOIDO.NOT89AInc.DateRange.Up16Of9To15Of12 = (int)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
                        objOIDO.NOT89AInc.DateRange.Up16Of12To15Of3 = (int)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
                        objOIDO.NOT89AInc.DateRange.Up16Of3To31Of3 = (int)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
                    }
                }
            }

            // The 89A relief for other sources is also cast to int, while the neighbouring amounts
            // are long.
            objJU.ITR.ITR4.IncomeDeductions.DeductionUs57iia = (long)System.Math.Round(Conversion.Val(txtDed57iia.Text));
            objJU.ITR.ITR4.IncomeDeductions.Increliefus89AOS = (int)System.Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            objJU.ITR.ITR4.IncomeDeductions.GrossTotIncome = (long)System.Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
            // The claimed-deduction object is created even when the deduction grid is empty, so it
            // always appears in the output.
            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson();
            // First pass over the deduction grid: column 0 names the section and column 1 supplies
            // the claimed amount. A null cell text becomes an empty string, which matches no case.
            // A section code not listed below is ignored. If a code appears on two rows, the later
            // row's amount wins.
            for (i = 0, loopTo4 = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
            {
                switch (sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                {
                    case "80C":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCD1B":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80D":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80DD":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80DDB":
                        {
                            // 80DDB is the only section that reads another column. Column 3 holds
                            // the user type, which is trimmed and turned into a number by
                            // TPITRMod1.get80DDBUserTypeInt.
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[i, 3].Text));
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80E":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EE":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80G":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80GG":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80GGC":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80U":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }

                    case "80CCH":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            break;
                        }
                }
            }

            // The claimed total is taken from txtDeduction, not summed from the grid rows above.
            objJU.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)System.Math.Round(Conversion.Val(txtDeduction.Text));
            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = new ITR4U_24MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson();
            // Second pass over the same rows with the same section codes, this time reading column
            // 2 into DeductUndChapVIA. The two switches list the same cases, so each section lands
            // in both objects or in neither.
            for (i = 0, loopTo5 = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo5; i++)
            {
                switch (sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                {
                    case "80C":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCC":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCD1B":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80D":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80DD":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80DDB":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80E":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EE":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EEA":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80EEB":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80G":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80GG":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80GGC":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80U":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80TTA":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80TTB":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }

                    case "80CCH":
                        {
                            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long)System.Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                }
            }

            // The allowed total and the total income also come straight from their text boxes.
            objJU.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)System.Math.Round(Conversion.Val(txtTotalDeduction.Text));
            objJU.ITR.ITR4.IncomeDeductions.TotalIncome = (long)System.Math.Round(Conversion.Val(txtTotalIncome.Text));
            // The tax computation and tax-paid sections copy the figures already shown on the
            // form; this method does no tax arithmetic.
            objJU.ITR.ITR4.TaxComputation = new ITR4U_24MainJson.ITRJson.TaxcomputationJson();
            objJU.ITR.ITR4.TaxComputation.TotalTaxPayable = (long)System.Math.Round(Conversion.Val(txtTaxPayableIncome.Text));
            objJU.ITR.ITR4.TaxComputation.Rebate87A = (long)System.Math.Round(Conversion.Val(txt87A.Text));
            objJU.ITR.ITR4.TaxComputation.TaxPayableOnRebate = (long)System.Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text));
            objJU.ITR.ITR4.TaxComputation.EducationCess = (long)System.Math.Round(Conversion.Val(txtEducationCess.Text));
            objJU.ITR.ITR4.TaxComputation.GrossTaxLiability = (long)System.Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text));
            // Section 89 relief is written only when it is non-zero; a zero relief leaves the
            // property at its default.
            if (Conversion.Val(txtRelief89.Text) != 0)
            {
                objJU.ITR.ITR4.TaxComputation.Section89 = (long)System.Math.Round(Conversion.Val(txtRelief89.Text));
            }

            objJU.ITR.ITR4.TaxComputation.NetTaxLiability = (long)System.Math.Round(Conversion.Val(txtBalanceTaxPayable.Text));
            objJU.ITR.ITR4.TaxComputation.IntrstPay = new ITR4U_24MainJson.ITRJson.TaxcomputationJson.IntrstpayJson();
            objJU.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = (long)System.Math.Round(Conversion.Val(txtInterest234A.Text));
            objJU.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = (long)System.Math.Round(Conversion.Val(txtInterest234B.Text));
            objJU.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = (long)System.Math.Round(Conversion.Val(txtInterest234C.Text));
            objJU.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = (long)System.Math.Round(Conversion.Val(txtInterest234F.Text));
            objJU.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = (long)System.Math.Round(Conversion.Val(txtTotTxplsIntrst.Text));
            objJU.ITR.ITR4.TaxPaid = new ITR4U_24MainJson.ITRJson.TaxpaidJson();
            objJU.ITR.ITR4.TaxPaid.TaxesPaid = new ITR4U_24MainJson.ITRJson.TaxpaidJson.TaxespaidJson();
            objJU.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = (long)System.Math.Round(Conversion.Val(txtAdvTaxPaid.Text));
            objJU.ITR.ITR4.TaxPaid.TaxesPaid.TDS = (long)System.Math.Round(Conversion.Val(txtTDSPaid.Text));
            objJU.ITR.ITR4.TaxPaid.TaxesPaid.TCS = (long)System.Math.Round(Conversion.Val(txtTCSPaid.Text));
            objJU.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)System.Math.Round(Conversion.Val(txtSATaxPaid.Text));
            objJU.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)System.Math.Round(Conversion.Val(txtTotalTaxPaid.Text));
            objJU.ITR.ITR4.TaxPaid.BalTaxPayable = (long)System.Math.Round(Conversion.Val(txtTaxPayable.Text));
            // The bank list is created even when the bank grid is empty, which gives an empty list
            // in the output. In each row, column 0 is the IFSC code, upper-cased and trimmed;
            // columns 1 and 2 are the bank name and account number; column 3 is the account type
            // value.
            objJU.ITR.ITR4.Refund = new ITR4U_24MainJson.ITRJson.RefundJson();
            objJU.ITR.ITR4.Refund.RefundDue = (long)System.Math.Round(Conversion.Val(txtRefund.Text));
            objJU.ITR.ITR4.Refund.BankAccountDtls = new ITR4U_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson();
            objJU.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR4U_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson>();
            for (i = 0, loopTo6 = sprSchBA_Sheet1.NonEmptyRowCount - 1; i <= loopTo6; i++)
            {
                var objBank = new ITR4U_24MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson();
                objBank.IFSCCode = Strings.UCase(Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text));
                objBank.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
                objBank.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
                objBank.AccountType = Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value);
                objJU.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(objBank);
            }

            // The whole 80G schedule is built only when the total or the eligible donation box is
            // above zero. Each of its four parts, A to D, is then added only when its own grid has
            // rows.
            if (Conversion.Val(txtTotalDonat80G.Text) > 0 | Conversion.Val(txtTotEligibleDonat80G.Text) > 0)
            {
                objJU.ITR.ITR4.Schedule80G = new ITR4U_24MainJson.ITRJson.Schedule80gJson();
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.Schedule80G.Don100Percent = new ITR4U_24MainJson.ITRJson.Schedule80gJson.Don100percentJson();
                    objJU.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (i = 0, loopTo7 = spr80GA_Sheet1.NonEmptyRowCount - 1; i <= loopTo7; i++)
                    {
                        // Column layout shared by the four 80G grids: 0 name, 1 address, 2 city, 3
                        // state text encoded with TPITRMod1.EncodeState, 4 PIN read through Val, 5
                        // PAN, 6 ArnNbr, 7 cash, 8 other mode, 9 total and 10 eligible amount.
                        var obj80 = new ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        obj80.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                        obj80.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                        obj80.ArnNbr = spr80GA_Sheet1.Cells[i, 6].Text;
                        obj80.AddressDetail = new ITR4U_24MainJson.ITRJson.AddressdetailJson();
                        obj80.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                        obj80.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                        obj80.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                        obj80.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Text));
                        obj80.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                        obj80.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                        obj80.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                        obj80.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 10].Value));
                        objJU.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(obj80);
                    }

                    // The part totals come from the text boxes for part A rather than being summed
                    // from the rows; parts B to D below follow the same pattern with their own
                    // boxes.
                    objJU.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = (long)System.Math.Round(Conversion.Val(txtCashDonationA.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationA.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = (long)System.Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }

                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = new ITR4U_24MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson();
                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    for (i = 0, loopTo8 = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo8; i++)
                    {
                        var obj80 = new ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                        obj80.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
                        obj80.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                        obj80.ArnNbr = spr80GB_Sheet1.Cells[i, 6].Text;
                        obj80.AddressDetail = new ITR4U_24MainJson.ITRJson.AddressdetailJson();
                        obj80.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                        obj80.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                        obj80.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                        obj80.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Text));
                        obj80.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                        obj80.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                        obj80.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                        obj80.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 10].Value));
                        objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(obj80);
                    }

                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationB.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationB.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }

                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd = new ITR4U_24MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson();
                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        for (i = 0, loopTo9 = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo9; i++)
                        {
                            var obj80 = new ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            obj80.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                            obj80.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                            obj80.ArnNbr = spr80GC_Sheet1.Cells[i, 6].Text;
                            obj80.AddressDetail = new ITR4U_24MainJson.ITRJson.AddressdetailJson();
                            obj80.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                            obj80.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                            obj80.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                            obj80.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Text));
                            obj80.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                            obj80.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                            obj80.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                            obj80.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 10].Value));
                            objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(obj80);
                        }
                    }

                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationC.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationC.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    objJU.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }

                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd = new ITR4U_24MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson();
                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson>();
                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        for (i = 0, loopTo10 = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo10; i++)
                        {
                            var obj80 = new ITR4U_24MainJson.ITRJson.Schedule80gJson.DoneewithpanJson();
                            obj80.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                            obj80.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                            obj80.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                            obj80.AddressDetail = new ITR4U_24MainJson.ITRJson.AddressdetailJson();
                            obj80.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                            obj80.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                            obj80.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                            obj80.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Text));
                            obj80.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                            obj80.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                            obj80.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                            obj80.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                            objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(obj80);
                        }
                    }

                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationd.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationD.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    objJU.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }

                // The overall 80G totals are written whenever the schedule exists, even if none of
                // the four grids had rows.
                objJU.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = (long)System.Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                objJU.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = (long)System.Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                objJU.ITR.ITR4.Schedule80G.TotalDonationsUs80G = (long)System.Math.Round(Conversion.Val(txtTotalDonat80G.Text));
                objJU.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = (long)System.Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text));
            }

            // The 80D schedule is built for every status except an exact "Firm", so HUF and
            // individual returns always carry it, with zeros when the boxes are blank.
            if (string.Compare(cboStatus.Text, "Firm") != 0)
            {
                objJU.ITR.ITR4.Schedule80D = new ITR4U_24MainJson.ITRJson.Schedule80dJson();
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR4U_24MainJson.ITRJson.Schedule80dJson.Sec80dselffamsrctznhealthJson();
                // Yes gives Y and No gives N; any other text, including blank, gives S. The
                // parents' flag below follows the same pattern but falls back to P.
                if (string.Compare(cboSeniorCitizenFlag.Text, "Yes") == 0)
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (string.Compare(cboSeniorCitizenFlag.Text, "No") == 0)
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }
                // self and family

                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)System.Math.Round(Conversion.Val(txtSelfAndFamily.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)System.Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)System.Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)System.Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
                if (string.Compare(cboParentsSeniorCitizenFlag.Text, "Yes") == 0)
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (string.Compare(cboParentsSeniorCitizenFlag.Text, "No") == 0)
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }
                // Parents

                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)System.Math.Round(Conversion.Val(txtParents.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)System.Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)System.Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
                objJU.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)System.Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));
            }

            // The 80DD schedule is a single object, not a list, so each row overwrites the same
            // properties. With several rows, only the last row's values remain, and a date left
            // blank on the last row keeps an earlier row's date. Columns are 0 nature, 1 amount, 2
            // dependent type, 3 PAN, 4 Aadhaar, 5 filing date, 6 acknowledgement and 7 UDID.
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.Schedule80DD = new ITR4U_24MainJson.ITRJson.Schedule80DDJson();
                for (i = 0, loopTo11 = spr80DD_Sheet1.NonEmptyRowCount - 1; i <= loopTo11; i++)
                {
                    objJU.ITR.ITR4.Schedule80DD.NatureOfDisability = Conversions.ToString(spr80DD_Sheet1.Cells[i, 0].Value);
                    objJU.ITR.ITR4.Schedule80DD.DeductionAmount = (long)System.Math.Round(Conversion.Val(spr80DD_Sheet1.Cells[i, 1].Value));
                    objJU.ITR.ITR4.Schedule80DD.DependentType = Conversions.ToString(spr80DD_Sheet1.Cells[i, 2].Value);
                    objJU.ITR.ITR4.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                    objJU.ITR.ITR4.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(spr80DD_Sheet1.Cells[i, 5].Text))
                    {
                        objJU.ITR.ITR4.Schedule80DD.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    }

                    objJU.ITR.ITR4.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                    objJU.ITR.ITR4.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                }
            }

            // 80U works the same way: columns are 0 nature, 1 amount, 2 filing date, 3
            // acknowledgement and 4 UDID, and later rows overwrite earlier ones.
            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.Schedule80U = new ITR4U_24MainJson.ITRJson.Schedule80UJson();
                for (i = 0, loopTo12 = spr80U_Sheet1.NonEmptyRowCount - 1; i <= loopTo12; i++)
                {
                    objJU.ITR.ITR4.Schedule80U.NatureOfDisability = Conversions.ToString(spr80U_Sheet1.Cells[i, 0].Value);
                    objJU.ITR.ITR4.Schedule80U.DeductionAmount = (long)System.Math.Round(Conversion.Val(spr80U_Sheet1.Cells[i, 1].Value));
                    if (Information.IsDate(spr80U_Sheet1.Cells[i, 2].Text))
                    {
                        objJU.ITR.ITR4.Schedule80U.Form10IAFilingDate = Strings.Format(Conversions.ToDate(spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    }

                    objJU.ITR.ITR4.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                    objJU.ITR.ITR4.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                }
            }

            // The 80GGC object is always created; its detail list and totals are filled only when
            // the grid has rows. In each row, column 0 is the donation date; columns 1 to 4 are
            // the cash, other-mode, total and eligible amounts, read as text through Val; 5 is the
            // transaction reference and 6 the IFSC code.
            objJU.ITR.ITR4.Schedule80GGC = new ITR4U_24MainJson.ITRJson.Schedule80GGCJson();
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails = new List<ITR4U_24MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                for (i = 0, loopTo13 = spr80GGC_Sheet1.NonEmptyRowCount - 1; i <= loopTo13; i++)
                {
                    var objJU80GGC = new ITR4U_24MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        objJU80GGC.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    objJU80GGC.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    objJU80GGC.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    objJU80GGC.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    objJU80GGC.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    objJU80GGC.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    objJU80GGC.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    objJU.ITR.ITR4.Schedule80GGC.Schedule80GGCDetails.Add(objJU80GGC);
                }

                objJU.ITR.ITR4.Schedule80GGC.TotalDonationAmtCash80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCCash.Text));
                objJU.ITR.ITR4.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCOther.Text));
                objJU.ITR.ITR4.Schedule80GGC.TotalDonationsUs80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCTotal.Text));
                objJU.ITR.ITR4.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)System.Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }

            // Exempt-income rows keep their column 0 value as the code when it starts with "Sec"
            // or is exactly "Agriculture Income". Any other row is written as OTH, with column 1
            // as its description. Amounts come from column 2 and the total from txtExemptOth.
            if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.TaxExmpIntIncDtls = new ITR4U_24MainJson.ITRJson.TaxexmpintincdtlsJson();
                objJU.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = new ITR4U_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson();
                objJU.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = new List<ITR4U_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson>();
                for (i = 0, loopTo14 = sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i <= loopTo14; i++)
                {
                    var objETOI = new ITR4U_24MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson();
                    if (sprExemptIncome_Sheet1.Cells[i, 0].Text.StartsWith("Sec") | string.Compare(sprExemptIncome_Sheet1.Cells[i, 0].Text, "Agriculture Income") == 0)
                    {
                        objETOI.NatureDesc = Conversions.ToString(sprExemptIncome_Sheet1.Cells[i, 0].Value);
                    }
                    else
                    {
                        objETOI.NatureDesc = "OTH";
                        objETOI.OthNatOfInc = sprExemptIncome_Sheet1.Cells[i, 1].Text;
                    }

                    objETOI.OthAmount = (long)System.Math.Round(Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value));
                    objJU.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(objETOI);
                }

                objJU.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = (long)System.Math.Round(Conversion.Val(txtExemptOth.Text));
            }

            // The verification name, father's name and PAN are trimmed before being copied; the
            // place below is trimmed too.
            objJU.ITR.ITR4.Verification = new ITR4U_24MainJson.ITRJson.VerificationJson();
            objJU.ITR.ITR4.Verification.Declaration = new ITR4U_24MainJson.ITRJson.VerificationJson.DeclarationJson();
            objJU.ITR.ITR4.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
            objJU.ITR.ITR4.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
            objJU.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
            // The capacity is the untrimmed text before the first dash, so an item "X - Label"
            // yields "X " with its trailing space. With no dash in the text, the capacity is an
            // empty string.
            if (cboCapacity.Text.Contains("-"))
            {
                objJU.ITR.ITR4.Verification.Capacity = cboCapacity.Text.Split('-')[0];
            }
            else
            {
                objJU.ITR.ITR4.Verification.Capacity = "";
            }

            objJU.ITR.ITR4.Verification.Place = txtFormPlace.Text.Trim();
            // The preparer block is added only when the ID box is not exactly empty. The ID is
            // copied as typed and the reimbursement is read through Val.
            if (string.Compare(txtTRPIDNo.Text, "") != 0)
            {
                objJU.ITR.ITR4.TaxReturnPreparer = new ITR4U_24MainJson.ITRJson.TaxReturnPreparerJson();
                objJU.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text;
                objJU.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Strings.Trim(txtNameOfTRP.Text);
                objJU.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = (long)System.Math.Round(Conversion.Val(txtTRPAmount.Text));
            }

            // ScheduleBP and its three presumptive-income objects are always created.
            // objScheduleBPnearAD is scratch text, reused for each name and description.
            objJU.ITR.ITR4.ScheduleBP = new ITR4U_24MainJson.ITRJson.SchedulebpJson();
            var objScheduleBPnearAD = "";
            // The 44AD business list needs both grid rows and a 44AD total above zero. It then
            // takes only rows whose column 3 is exactly "44AD". Each en dash is stripped from the
            // name (column 1) and the description (column 2); column 0 is the code.
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotal44AD.Text) > 0)
            {
                objJU.ITR.ITR4.ScheduleBP.NatOfBus44AD = new List<ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44adJson>();
                for (i = 0, loopTo15 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i <= loopTo15; i++)
                {
                    if (string.Compare(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AD") == 0)
                    {
                        var objITR = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44adJson();
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.NameOfBusiness = objScheduleBPnearAD;
                        objITR.CodeAD = sprNatureOfBusiness_Sheet1.Cells[i, 0].Text;
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.Description = objScheduleBPnearAD;
                        objJU.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(objITR);
                    }
                }
            }

            // The 44AD turnover figures are always written, whether or not the business list above
            // was built.
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson();
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOver = (long)System.Math.Round(Conversion.Val(txtGTO44AD.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = (long)System.Math.Round(Conversion.Val(txtGTOaccount.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTotalTrnOverInCash = (long)System.Math.Round(Conversion.Val(txtGTOCash.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = (long)System.Math.Round(Conversion.Val(txtGTOother.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = (long)System.Math.Round(Conversion.Val(txtGTO6Per.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = (long)System.Math.Round(Conversion.Val(txtGTO8Per.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = (long)System.Math.Round(Conversion.Val(txtTotal44AD.Text));
            // The same grid is scanned again for "44ADA" rows, gated on the gross receipts box
            // instead of a total. Because the comparison is exact, a "44ADA" row never lands in
            // the 44AD list, and a "44AD" row never lands here.
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtGTO44ADA.Text) > 0)
            {
                objJU.ITR.ITR4.ScheduleBP.NatOfBus44ADA = new List<ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson>();
                for (i = 0, loopTo16 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i <= loopTo16; i++)
                {
                    if (string.Compare(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44ADA") == 0)
                    {
                        var objITR = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson();
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.NameOfBusiness = objScheduleBPnearAD;
                        objITR.CodeADA = sprNatureOfBusiness_Sheet1.Cells[i, 0].Text;
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.Description = objScheduleBPnearAD;
                        objJU.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(objITR);
                    }
                }
            }

            // The 44ADA receipts and their bank, cash and other-mode splits are always written
            // from their boxes, as 0 when blank.
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = new ITR4U_24MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson();
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = (long)System.Math.Round(Conversion.Val(txtGTO44ADA.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverBank44ADA = (long)System.Math.Round(Conversion.Val(txtGTO44ADAaccount.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA = (long)System.Math.Round(Conversion.Val(txtGTO44ADACash.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA = (long)System.Math.Round(Conversion.Val(txtGTO44ADAOther.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = (long)System.Math.Round(Conversion.Val(txt44ADA.Text));
            // The 44AE business list is gated on the presumptive vehicle income box, while the
            // vehicle details below depend only on their own grid having rows.
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtPIncFrmHVehicles.Text) > 0)
            {
                objJU.ITR.ITR4.ScheduleBP.NatOfBus44AE = new List<ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson>();
                for (i = 0, loopTo17 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; i <= loopTo17; i++)
                {
                    if (string.Compare(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AE") == 0)
                    {
                        var objITR = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson();
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.NameOfBusiness = objScheduleBPnearAD;
                        objITR.CodeAE = sprNatureOfBusiness_Sheet1.Cells[i, 0].Text;
                        objScheduleBPnearAD = Strings.Replace(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text, "–", "", 1, -1, Constants.vbBinaryCompare);
                        objITR.Description = objScheduleBPnearAD;
                        objJU.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(objITR);
                    }
                }
            }

            // Each vehicle row gives 0 registration number, 1 owned/leased/hired value, 2 tonnage,
            // 3 holding period and 4 presumptive income; the last three are rounded to whole
            // numbers.
            if (spr44AE_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = new List<ITR4U_24MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson>();
                for (i = 0, loopTo18 = spr44AE_Sheet1.NonEmptyRowCount - 1; i <= loopTo18; i++)
                {
                    var objSchedulebpnear44AE = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson();
                    objSchedulebpnear44AE.RegNumberGoodsCarriage = spr44AE_Sheet1.Cells[i, 0].Text;
                    objSchedulebpnear44AE.OwnedLeasedHiredFlag = Conversions.ToString(spr44AE_Sheet1.Cells[i, 1].Value);
                    objSchedulebpnear44AE.TonnageCapacity = (long)System.Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 2].Value));
                    objSchedulebpnear44AE.HoldingPeriod = (long)System.Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 3].Value));
                    objSchedulebpnear44AE.PresumptiveIncome = (long)System.Math.Round(Conversion.Val(spr44AE_Sheet1.Cells[i, 4].Value));
                    objJU.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(objSchedulebpnear44AE);
                }
            }

            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = new ITR4U_24MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson();
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = (long)System.Math.Round(Conversion.Val(txtPIncFrmHVehicles.Text));
            // Salary and interest paid by the firm are written only for the exact status "Firm".
            if (string.Compare(cboStatus.Text, "Firm") == 0)
            {
                objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = (long)System.Math.Round(Conversion.Val(txtSalaryInterestPaid.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = (long)System.Math.Round(Conversion.Val(txtTotal44AE.Text));
            objJU.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = (long)System.Math.Round(Conversion.Val(txtTotalBP.Text));
            // GSTIN rows give the number from column 0 and the amount from column 1. The total is
            // written only when there is at least one row.
            if (sprGST_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = new List<ITR4U_24MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson>();
                for (i = 0, loopTo19 = sprGST_Sheet1.NonEmptyRowCount - 1; i <= loopTo19; i++)
                {
                    var objSBP = new ITR4U_24MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson();
                    objSBP.GSTINNo = sprGST_Sheet1.Cells[i, 0].Text;
                    objSBP.AmtTurnGrossRcptGSTIN = (long)System.Math.Round(Conversion.Val(sprGST_Sheet1.Cells[i, 1].Value));
                    objJU.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(objSBP);
                }

                objJU.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = (long)System.Math.Round(Conversion.Val(txtGSTTot.Text));
            }

            // Several balance-sheet figures are written only when non-zero and otherwise stay at
            // their defaults. Sundry creditors, inventories, sundry debtors, cash in hand and both
            // totals are always written, as 0 when blank.
            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = new ITR4U_24MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson();
            if (Conversion.Val(txtFinPartner.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = (long)System.Math.Round(Conversion.Val(txtFinPartner.Text));
            }

            if (Conversion.Val(txtFinSecured.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = (long)System.Math.Round(Conversion.Val(txtFinSecured.Text));
            }

            if (Conversion.Val(txtFinUnsecured.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = (long)System.Math.Round(Conversion.Val(txtFinUnsecured.Text));
            }

            if (Conversion.Val(txtFinAdvance.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = (long)System.Math.Round(Conversion.Val(txtFinAdvance.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = (long)System.Math.Round(Conversion.Val(txtFinSundryCre.Text));
            if (Conversion.Val(txtFinLia.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = (long)System.Math.Round(Conversion.Val(txtFinLia.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = (long)System.Math.Round(Conversion.Val(txtFinTotCapi.Text));
            if (Conversion.Val(txtFinFixed.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = (long)System.Math.Round(Conversion.Val(txtFinFixed.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = (long)System.Math.Round(Conversion.Val(txtFinInventory.Text));
            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = (long)System.Math.Round(Conversion.Val(txtFinDebtors.Text));
            if (Conversion.Val(txtFinBankBalance.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = (long)System.Math.Round(Conversion.Val(txtFinBankBalance.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = (long)System.Math.Round(Conversion.Val(txtFinCash.Text));
            if (Conversion.Val(txtFinLoans.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = (long)System.Math.Round(Conversion.Val(txtFinLoans.Text));
            }

            if (Conversion.Val(txtFinOtherAsset.Text) != 0)
            {
                objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = (long)System.Math.Round(Conversion.Val(txtFinOtherAsset.Text));
            }

            objJU.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = (long)System.Math.Round(Conversion.Val(txtFinTotAsset.Text));
            // Tax-payment rows give the BSR code from column 1, the deposit date from 2, the
            // challan serial from 3 and the amount from 4. The payment type in column 0 is
            // included only while blnSaveReturn is set. The total comes from txtTotAdvTxAmt.
            if (sprTaxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.ScheduleIT = new ITR4U_24MainJson.ITRJson.ScheduleitJson();
                objJU.ITR.ITR4.ScheduleIT.TaxPayment = new List<ITR4U_24MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon>();
                for (i = 0, loopTo20 = sprTaxPayment_Sheet1.NonEmptyRowCount - 1; i <= loopTo20; i++)
                {
                    var objScheduleIT = new ITR4U_24MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon();
                    if (blnSaveReturn)
                    {
                        objScheduleIT.PaymentType = sprTaxPayment_Sheet1.Cells[i, 0].Text;
                    }

                    objScheduleIT.BSRCode = sprTaxPayment_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprTaxPayment_Sheet1.Cells[i, 2].Text))
                    {
                        objScheduleIT.DateDep = Strings.Format(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    }

                    // A blank challan cell becomes 0. Otherwise Conversions.ToLong parses the cell
                    // text, so text that is not a number throws.
                    objScheduleIT.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf(string.Compare(sprTaxPayment_Sheet1.Cells[i, 3].Text, "") == 0, 0, sprTaxPayment_Sheet1.Cells[i, 3].Text));
                    objScheduleIT.Amt = (long)System.Math.Round(Conversion.Val(sprTaxPayment_Sheet1.Cells[i, 4].Value));
                    objJU.ITR.ITR4.ScheduleIT.TaxPayment.Add(objScheduleIT);
                }

                objJU.ITR.ITR4.ScheduleIT.TotalTaxPayments = (long)System.Math.Round(Conversion.Val(txtTotAdvTxAmt.Text));
            }

            // TCS rows give the TAN from column 0, the collector name from 1, the amount from 26AS
            // from 2, the total TCS from 3 and the amount claimed this year from 4. The total
            // comes from txtTCSTotAmtClaimed.
            if (sprTCS_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.ScheduleTCS = new ITR4U_24MainJson.ITRJson.ScheduletcsJson();
                objJU.ITR.ITR4.ScheduleTCS.TCS = new List<ITR4U_24MainJson.ITRJson.ScheduletcsJson.TCSJson>();
                for (i = 0, loopTo21 = sprTCS_Sheet1.NonEmptyRowCount - 1; i <= loopTo21; i++)
                {
                    var objScheduleTCS = new ITR4U_24MainJson.ITRJson.ScheduletcsJson.TCSJson();
                    objScheduleTCS.EmployerOrDeductorOrCollectDetl = new ITR4U_24MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    objScheduleTCS.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                    objScheduleTCS.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                    objScheduleTCS.Amtfrom26AS = (long)System.Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 2].Value));
                    objScheduleTCS.TotalTCS = (long)System.Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                    objScheduleTCS.AmtTCSClaimedThisYear = (long)System.Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                    objJU.ITR.ITR4.ScheduleTCS.TCS.Add(objScheduleTCS);
                }

                objJU.ITR.ITR4.ScheduleTCS.TotalSchTCS = (long)System.Math.Round(Conversion.Val(txtTCSTotAmtClaimed.Text));
            }

            // Salary TDS rows give the TAN from column 0, the employer name from 1, the income
            // chargeable from 2 and the tax deducted from 3.
            if (sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.TDSonSalaries = new ITR4U_24MainJson.ITRJson.TdsonsalariesJson();
                objJU.ITR.ITR4.TDSonSalaries.TDSonSalary = new List<ITR4U_24MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson>();
                for (i = 0, loopTo22 = sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1; i <= loopTo22; i++)
                {
                    var objScheduleTdsSal = new ITR4U_24MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson();
                    objScheduleTdsSal.EmployerOrDeductorOrCollectDetl = new ITR4U_24MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson();
                    objScheduleTdsSal.EmployerOrDeductorOrCollectDetl.TAN = sprTDSOnSalary_Sheet1.Cells[i, 0].Text;
                    objScheduleTdsSal.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDSOnSalary_Sheet1.Cells[i, 1].Text;
                    objScheduleTdsSal.IncChrgSal = (long)System.Math.Round(Conversion.Val(sprTDSOnSalary_Sheet1.Cells[i, 2].Value));
                    objScheduleTdsSal.TotalTDSSal = (long)System.Math.Round(Conversion.Val(sprTDSOnSalary_Sheet1.Cells[i, 3].Value));
                    objJU.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(objScheduleTdsSal);
                }

                objJU.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = (long)System.Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text));
            }

            // Rows for TDS other than salary give the TAN from column 0, TDS deducted from 3, the
            // amount claimed from 4, the gross amount from 5, the head of income from 6 and the
            // credit carried forward from 7. Columns 1 and 2 are handled by the check below.
            if (sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.TDSonOthThanSals = new ITR4U_24MainJson.ITRJson.TdsonoththansalsJson();
                objJU.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = new List<ITR4U_24MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson>();
                for (i = 0, loopTo23 = sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1; i <= loopTo23; i++)
                {
                    var objScheduleTdsOth = new ITR4U_24MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson();
                    objScheduleTdsOth.TANOfDeductor = sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text;
                    // The deduction year and the brought-forward amount are written only when
                    // column 2 holds a non-zero amount. A row with nothing brought forward leaves
                    // both unset.
                    if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Value) != 0)
                    {
                        objScheduleTdsOth.DeductedYr = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[i, 1].Value);
                        objScheduleTdsOth.BroughtFwdTDSAmt = (long)System.Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Value));
                    }

                    objScheduleTdsOth.TDSDeducted = (long)System.Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 3].Value));
                    objScheduleTdsOth.TDSClaimed = (long)System.Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 4].Value));
                    objScheduleTdsOth.GrossAmount = (long)System.Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value));
                    objScheduleTdsOth.HeadOfIncome = Conversions.ToString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Value);
                    objScheduleTdsOth.TDSCreditCarriedFwd = (long)System.Math.Round(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 7].Value));
                    objJU.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(objScheduleTdsOth);
                }

                objJU.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = (long)System.Math.Round(Conversion.Val(txtTotAmtClaimed.Text));
            }

            // The 26QC grid is one column wider than the grid above. Column 1 holds the tenant's
            // Aadhaar, written only when non-empty, so every later column shifts right by one.
            if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.ScheduleTDS3Dtls = new ITR4U_24MainJson.ITRJson.Scheduletds3dtlsJson();
                objJU.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = new List<ITR4U_24MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson>();
                for (i = 0, loopTo24 = sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i <= loopTo24; i++)
                {
                    var objtds26qc = new ITR4U_24MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson();
                    objtds26qc.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                    if (string.Compare(sprTDS26QC_Sheet1.Cells[i, 1].Text, "") != 0)
                    {
                        objtds26qc.AadhaarofTenant = sprTDS26QC_Sheet1.Cells[i, 1].Text;
                    }

                    if (Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value) != 0)
                    {
                        objtds26qc.DeductedYr = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 2].Value);
                        objtds26qc.BroughtFwdTDSAmt = (long)System.Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value));
                    }

                    objtds26qc.TDSDeducted = (long)System.Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 4].Value));
                    objtds26qc.TDSClaimed = (long)System.Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 5].Value));
                    objtds26qc.GrossAmount = (long)System.Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 6].Value));
                    objtds26qc.HeadOfIncome = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 7].Value);
                    objtds26qc.TDSCreditCarriedFwd = (long)System.Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 8].Value));
                    objJU.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(objtds26qc);
                }

                objJU.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = (long)System.Math.Round(Conversion.Val(txtTDS26QC.Text));
            }

            // Part A is always built, and its assessment year repeats the first four characters of
            // TPITRMod1.strAY.
            objJU.ITR.ITR4.PartA_139_8A = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson();
            objJU.ITR.ITR4.PartA_139_8A.PAN = mskITRUpan.Text;
            objJU.ITR.ITR4.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            objJU.ITR.ITR4.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
            if (string.Compare(txtAadharId.Text, "") != 0)
            {
                objJU.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            }

            objJU.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
            objJU.ITR.ITR4.PartA_139_8A.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            // Yes-or-no combos here become Y only for an exact "Yes"; anything else, including
            // blank, becomes N.
            objJU.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(string.Compare(cboITRUAssyr.Text, "Yes") == 0, "Y", "N"));
            // The text before the first dash is taken even when the combo is blank. Splitting an
            // empty string yields one empty element, so the result is an empty string.
            objJU.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            // Details of the earlier return are added only when that combo is not blank.
            if (string.Compare(cboITRUField139.Text, "") != 0)
            {
                objJU.ITR.ITR4.PartA_139_8A.Applicable_139_8A = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.Applicable_139_8AJson();
                objJU.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                objJU.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                if (Information.IsDate(mskITRUDate.Text))
                {
                    objJU.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }

            objJU.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(string.Compare(cboITRUfill139.Text, "Yes") == 0, "Y", "N"));
            // The form being updated is written as the fixed text "ITR4", whatever the combos say.
            objJU.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc = "ITR4";
            // Reasons are read from column 0 of the reasons grid. The DIN and the notice date are
            // written only when at least one reason row exists.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.PartA_139_8A.UpdatingInc = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson();
                objJU.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                for (i = 0, loopTo25 = sprITRUReasons_Sheet1.NonEmptyRowCount - 1; i <= loopTo25; i++)
                {
                    var objrasons = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    objrasons.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    objJU.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(objrasons);
                }

                objJU.ITR.ITR4.PartA_139_8A.UpdatingInc.DIN = txtDINNo.Text;
                if (Information.IsDate(mskDate148.Text))
                {
                    objJU.ITR.ITR4.PartA_139_8A.UpdatingInc.DateofNotice = Strings.Format(Conversions.ToDate(mskDate148.Text), "yyyy-MM-dd");
                }
            }

            // As above, the text before the first dash is written, and a blank combo gives an
            // empty string.
            objJU.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            // The carried-forward block is built when either the combo has text or its grid has
            // rows, and its flag is Y only for an exact "Yes". Year rows give the year, effect
            // flag and return type from columns 0 to 2.
            if (string.Compare(cboITRUTaxcredit.Text, "") != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                objJU.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(string.Compare(cboITRUTaxcredit.Text, "Yes") == 0, "Y", "N"));
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    objJU.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    objJU.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    for (i = 0, loopTo26 = sprITRUReturn_Sheet1.NonEmptyRowCount - 1; i <= loopTo26; i++)
                    {
                        var objrtndep = new ITR4U_24MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        objrtndep.UnabsorbedDepreciationYear = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 0].Value);
                        objrtndep.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        objrtndep.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        objJU.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(objrtndep);
                    }
                }
            }

            // Part B figures are copied from the ITRU text boxes, each read through Val and
            // rounded; none is computed here.
            objJU.ITR.ITR4.PartB_ATI = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson();
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.HeadOfIncJson();
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries = (long)System.Math.Round(Conversion.Val(txtITRUSal.Text));
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP = (long)System.Math.Round(Conversion.Val(txtITRUHP.Text));
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP = (long)System.Math.Round(Conversion.Val(txtITRUBP.Text));
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG = (long)System.Math.Round(Conversion.Val(txtITRUCG.Text));
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS = (long)System.Math.Round(Conversion.Val(txtITRUOS.Text));
            objJU.ITR.ITR4.PartB_ATI.HeadOfInc.Total = (long)System.Math.Round(Conversion.Val(txtITRUTotHead.Text));
            objJU.ITR.ITR4.PartB_ATI.LatestTotInc = (long)System.Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            objJU.ITR.ITR4.PartB_ATI.UpdatedTotInc = (long)System.Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text));
            objJU.ITR.ITR4.PartB_ATI.AmtPayable = (long)System.Math.Round(Conversion.Val(txtITRUAmtPayable.Text));
            objJU.ITR.ITR4.PartB_ATI.AmtRefundable = (long)System.Math.Round(Conversion.Val(txtITRUAmtRefundable.Text));
            objJU.ITR.ITR4.PartB_ATI.LastAmtPayable = (long)System.Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));
            objJU.ITR.ITR4.PartB_ATI.Refund = (long)System.Math.Round(Conversion.Val(txtITRURefundClaimed.Text));
            objJU.ITR.ITR4.PartB_ATI.TotRefund = (long)System.Math.Round(Conversion.Val(txtITRURefundIssue.Text));
            objJU.ITR.ITR4.PartB_ATI.FeeIncUS234F = (long)System.Math.Round(Conversion.Val(txtITRU234F.Text));
            objJU.ITR.ITR4.PartB_ATI.RegAssessementTAX = (long)System.Math.Round(Conversion.Val(txtITRURegularSA.Text));
            objJU.ITR.ITR4.PartB_ATI.AggrLiabilityRefund = (long)System.Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            objJU.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund = (long)System.Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            objJU.ITR.ITR4.PartB_ATI.AddtnlIncTax = (long)System.Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text));
            objJU.ITR.ITR4.PartB_ATI.NetPayable = (long)System.Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text));
            objJU.ITR.ITR4.PartB_ATI.TaxUS140B = (long)System.Math.Round(Conversion.Val(txtITRUTax140B.Text));
            objJU.ITR.ITR4.PartB_ATI.TaxDue10_11 = (long)System.Math.Round(Conversion.Val(txtITRUTaxDue.Text));
            // The serial number is the row position plus one, so the first row is 1. A blank BSR
            // cell becomes "0". Challan serial and amount go through Conversions.ToLong on the raw
            // cell value, not through Val, so a cell holding text that is not a number throws.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT1 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json();
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = new List<ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson>();
                for (i = 0, loopTo27 = sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1; i <= loopTo27; i++)
                {
                    var objTX87 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson();
                    objTX87.slno = (long)Conversion.Val((i + 1).ToString());
                    objTX87.BSRCode = Conversions.ToString(Interaction.IIf(string.Compare(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "") == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        objTX87.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    objTX87.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    objTX87.Amt = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 3].Value);
                    objJU.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(objTX87);
                }

                objJU.ITR.ITR4.PartB_ATI.ScheduleIT1.Total = (long)System.Math.Round(Conversion.Val(txtITRU140B.Text));
            }

            // The second payment grid is read the same way. Its serial numbers restart at 1 and
            // its total comes from txtITRU140B2.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT2 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json();
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                objJU.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = new List<ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson>();
                for (i = 0, loopTo28 = sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1; i <= loopTo28; i++)
                {
                    var objTX87 = new ITR4U_24MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson();
                    objTX87.slno = Conversions.ToLong((i + 1).ToString());
                    objTX87.BSRCode = Conversions.ToString(Interaction.IIf(string.Compare(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "") == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        objTX87.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    objTX87.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    objTX87.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    objJU.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(objTX87);
                }

                objJU.ITR.ITR4.PartB_ATI.ScheduleIT2.Total = (long)System.Math.Round(Conversion.Val(txtITRU140B2.Text));
            }

            objJU.ITR.ITR4.PartB_ATI.ReleifUS89 = (long)System.Math.Round(Conversion.Val(txtITRURelifamt.Text));
            // Serialized with Newtonsoft's default settings and written with File.WriteAllText,
            // which creates the file or replaces its whole content.
            string streJsonData = Newtonsoft.Json.JsonConvert.SerializeObject(objJU);
            System.IO.File.WriteAllText(streRF, streJsonData);
            // Only the non-save path hands the written file to TPITRMod1.ConvertJSONToString with
            // form number 4 and then clears blnSaveReturn. The save path returns "True", the text
            // of Conversions.ToString(true), before the flag is cleared, so the flag stays set.
            if (!blnSaveReturn)
            {
                TPITRMod1.ConvertJSONToString(streRF, 4);
            }
            else
            {
                GenerateJsonRet = Conversions.ToString(true);
                return GenerateJsonRet;
            }

            blnSaveReturn = false;
            return GenerateJsonRet;
        }
    }
}
