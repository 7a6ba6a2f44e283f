/*
 * Builds one JSON return file from everything entered on this ITR-1 form. GenerateJson walks the
 * form section by section and copies text boxes, combo boxes and grid rows into a new
 * ITR1U_25MainJson object tree. Amounts are converted with Val, banker's rounding and a checked
 * cast to long. Optional schedules are created only when their grid has rows or their total box is
 * above zero. The tree is serialized with Json.NET over the target file, and blnSaveReturn then
 * decides between a hand-off to TPITRMod1.ConvertJSONToString and a true result. Any exception is
 * logged through ClsError and gives false.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR1U_25 : Form
    {
        /// <summary>
        /// Reads the current control values, builds the return tree and writes it as JSON to
        /// streRF. The result is true only when blnSaveReturn is set and every step ran without an
        /// exception. When blnSaveReturn is clear, the method returns false even after the file was
        /// written, because only the save branch sets the flag. No validation runs before the
        /// build. Empty numeric boxes turn into 0. Values that the stricter converters (ToInteger,
        /// ToLong) cannot parse end the build through the catch block, leaving whatever was already
        /// written on disk untouched.
        /// </summary>
        private bool GenerateJson(string streRF)
        {
            // Starts as false, so the catch path and the non-save path both return false. Only the
            // save branch near the end sets it to true.
            bool functionReturnValue = false;
            try
            {
                // Stores the path in the form's filePath member before any building starts, so it
                // holds this path even if a later step throws.
                filePath = streRF;
                // Root of the tree serialized at the end. Each section under ITR.ITR.ITR1 is
                // created with new right before its fields are filled, and sections that are never
                // created here are left unassigned.
                var ITR = new ITR1U_25MainJson();

                // Create ITR 1
                ITR.ITR = new ITR1U_25MainJson.ITRJson();

                // Creation Info
                ITR.ITR.ITR1 = new ITR1U_25MainJson.ITRJson.ITR1Json();
                // Creation info records the running executable's ProductVersion and
                // TPITRMod1.strSWID, which fills both creator fields.
                ITR.ITR.ITR1.CreationInfo = new ITR1U_25MainJson.ITRJson.CreationinfoJson();
                ITR.ITR.ITR1.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
                ITR.ITR.ITR1.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
                ITR.ITR.ITR1.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
                // The creation date comes from the local clock at the moment of the call and is
                // written with a four-digit year, then two-digit month and day, joined by dashes.
                ITR.ITR.ITR1.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
                // The city is trimmed before the emptiness test, so a box that holds only spaces
                // leaves IntermediaryCity unassigned instead of sending blanks.
                if (Operators.CompareString(Strings.Trim(txtIntermediaryCity.Text), "", false) != 0)
                {
                    ITR.ITR.ITR1.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
                }

                // Digest always gets a single dash here; this method computes no digest of the
                // content.
                ITR.ITR.ITR1.CreationInfo.Digest = "-";

                // Form ITR1
                ITR.ITR.ITR1.Form_ITR1 = new ITR1U_25MainJson.ITRJson.Form_ITR1Json();
                // The form name and description are fixed literals, the same for every return this
                // form produces.
                ITR.ITR.ITR1.Form_ITR1.FormName = "ITR-1";
                ITR.ITR.ITR1.Form_ITR1.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
                // Keeps only the first four characters of TPITRMod1.strAY; a value such as
                // "2025-26" gives "2025". A shorter string is returned as it is.
                ITR.ITR.ITR1.Form_ITR1.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

                // PersonalInfo
                ITR.ITR.ITR1.PersonalInfo = new ITR1U_25MainJson.ITRJson.PersonalinfoJson();

                // AssessName
                ITR.ITR.ITR1.PersonalInfo.AssesseeName = new ITR1U_25MainJson.ITRJson.PersonalinfoJson.AssesseenameJson();
                // Name parts are trimmed, while the PAN on the next line is copied exactly as
                // typed, including any spaces.
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
                ITR.ITR.ITR1.PersonalInfo.PAN = txtPAN.Text;

                // Add info
                ITR.ITR.ITR1.PersonalInfo.Address = new ITR1U_25MainJson.ITRJson.PersonalinfoJson.AddressJon();
                // Address lines go out untrimmed. Only the second line is optional: when it is
                // empty, ResidenceName stays unassigned, while the other lines are assigned even
                // when they are empty.
                ITR.ITR.ITR1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text;
                if (Operators.CompareString(txtAddress2.Text, "", false) != 0)
                {
                    ITR.ITR.ITR1.PersonalInfo.Address.ResidenceName = txtAddress2.Text;
                }

                ITR.ITR.ITR1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text;
                ITR.ITR.ITR1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text;
                ITR.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text;
                // The state combo's display text is mapped to a code by TPITRMod1.EncodeState. The
                // country code and the mobile country code are both fixed to 91, whatever else was
                // entered.
                ITR.ITR.ITR1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
                ITR.ITR.ITR1.PersonalInfo.Address.CountryCode = "91";
                // Val reads the leading number and gives 0 for empty text, so an empty or
                // non-numeric PIN leaves PinCode unassigned. A positive Val result is then parsed
                // again by the stricter Conversions.ToInteger. Text such as "110001x" passes Val
                // as 110001, but ToInteger throws on it, which ends the whole build through the
                // catch.
                if (Conversion.Val(txtPIN.Text) > 0d)
                    ITR.ITR.ITR1.PersonalInfo.Address.PinCode = Conversions.ToInteger(txtPIN.Text);
                ITR.ITR.ITR1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
                // Val removes embedded blanks before it reads digits, so "12345 67890" becomes
                // 1234567890. Reading stops at the first other non-digit, and empty text gives 0.
                // The checked cast throws OverflowException for values outside the long range.
                ITR.ITR.ITR1.PersonalInfo.Address.MobileNo = checked((long)Math.Round(Conversion.Val(txtMobileNo1.Text)));
                ITR.ITR.ITR1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
                // IsDate guards ToDate so that text which does not parse as a date, such as a
                // blank masked box, leaves DOB unassigned instead of throwing. Both calls use the
                // current culture's date rules. A valid date is rewritten as four-digit year,
                // month and day joined by dashes. Every date in this method uses the same guard
                // and format.
                if (Information.IsDate(mskDOB.Text))
                {
                    ITR.ITR.ITR1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
                }

                // The category combo is expected to read "label:code". The segment after the first
                // colon is trimmed and sent, so "A : B" gives "B", and with more colons only the
                // second segment is used. An empty combo sends "NA". Non-empty text without a
                // colon leaves EmployerCategory unassigned.
                if (cboEmployerCategory.Text.Contains(":"))
                {
                    string[] stremp;
                    stremp = cboEmployerCategory.Text.Split(':');
                    ITR.ITR.ITR1.PersonalInfo.EmployerCategory = Strings.Trim(stremp[1]);
                }
                else if (Operators.CompareString(cboEmployerCategory.Text, "", false) == 0)
                {
                    ITR.ITR.ITR1.PersonalInfo.EmployerCategory = "NA";
                }

                // The Aadhaar number goes through TPITRMod1.TrimSpaces, as the email does above.
                // The PAN and the address lines do not.
                ITR.ITR.ITR1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);

                // Filing Status
                ITR.ITR.ITR1.FilingStatus = new ITR1U_25MainJson.ITRJson.FilingstatusJson();
                // ReturnFileSec takes the part before the first dash of the return-code combo, so
                // "12-Something" gives 12. Conversions.ToInteger throws when that part is not
                // numeric, which aborts the build. An empty combo leaves the field unassigned.
                if (Operators.CompareString(cboReturnCode.Text, "", false) != 0)
                {
                    string[] strTyp;
                    strTyp = Strings.Split(cboReturnCode.Text, "-");
                    ITR.ITR.ITR1.FilingStatus.ReturnFileSec = Conversions.ToInteger(strTyp[0]);
                }

                // Yes/no combos are compared exactly and case-sensitively with "Yes"; any other
                // text, including blank or "yes", becomes "N". IIf returns an object, hence the
                // Conversions.ToString around it.
                ITR.ITR.ITR1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboNewregmOUT.Text, "Yes", false) == 0, "Y", "N"));
                ITR.ITR.ITR1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0, "Y", "N"));
                // The three proviso flags, their amounts and the clause-iv grid are filled only
                // when the seventh-proviso combo is exactly "Yes"; otherwise all of them stay
                // unassigned. Inside the block every flag is set to Y or N, and an amount is sent
                // only together with a Y flag.
                if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
                {
                    if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                        // Amounts in this method follow one pattern. Val parses the leading
                        // number, giving 0 for empty text, and "1,50,000" stops at the first comma
                        // and gives 1. Math.Round uses banker's rounding, so 2.5 becomes 2 and 3.5
                        // becomes 4. The checked cast to long throws OverflowException on
                        // out-of-range values, and the catch turns that into a false result.
                        ITR.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii = checked((long)Math.Round(Conversion.Val(txtTravelExpenses.Text)));
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                    }

                    if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                        ITR.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii = checked((long)Math.Round(Conversion.Val(txtElectric.Text)));
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                    }

                    if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "Y";
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "N";
                    }

                    // Grid loops read rows 0 through NonEmptyRowCount - 1 from the top. In this
                    // grid, column 0 holds the nature text and column 1 the amount. The list is
                    // created only when the grid reports at least one row.
                    if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls = new List<ITR1U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                        // The loop bound is computed once before the loop. An empty grid would
                        // give -1, so the loop body would not run, but the enclosing check already
                        // skips that case.
                        var loopTo = checked(sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            var Employer = new ITR1U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                            // GetObjectValue together with Conversions.ToString reads the cell's
                            // stored value rather than its formatted Text; the same distinction
                            // applies wherever Value and Text are mixed below.
                            Employer.clauseiv7provisio139iNature = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value));
                            Employer.clauseiv7provisio139iAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.Add(Employer);
                        }
                    }
                }

                // Receipt and notice numbers are copied untrimmed and always assigned, even when
                // the boxes are empty.
                ITR.ITR.ITR1.FilingStatus.ReceiptNo = txtAcknowNo.Text;
                ITR.ITR.ITR1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
                // The original filing date, the notice date and the due date are each sent only
                // when their text parses as a date; otherwise each field stays unassigned on its
                // own.
                if (Information.IsDate(txtRetDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
                }

                if (Information.IsDate(mskNoticeDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
                }

                if (Information.IsDate(cboITRDueDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
                }

                // Income and deduction
                ITR.ITR.ITR1.ITR1_IncomeDeductions = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson();
                // Gross salary is the sum of the three salary boxes, rounded once, not the sum of
                // the separately rounded parts. For example, 100.4 + 200.4 + 0.4 = 301.2 gives
                // 301, while the three fields below round to 100, 200 and 0. Gross and parts agree
                // only when the entries are whole numbers.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary = checked((long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.Salary = checked((long)Math.Round(Conversion.Val(txtSal.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue = checked((long)Math.Round(Conversion.Val(txtSalPer.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary = checked((long)Math.Round(Conversion.Val(txtSalLieu.Text)));
                // The 89A amount is always written. Its per-country rows are added only when that
                // amount is positive, with column 0 as the country code and column 1 as the
                // amount. A positive amount with an empty grid gives an empty list.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A = checked((long)Math.Round(Conversion.Val(txtSalNotified89A.Text)));
                if (Conversion.Val(txtSalNotified89A.Text) > 0d)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson>();
                    var loopTo1 = checked(sprSal89A_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo1; i++)
                    {
                        var Notified89a = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson();
                        Notified89a.NOT89ACountrycode = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[i, 0].Value));
                        Notified89a.NOT89AAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType.Add(Notified89a);
                    }
                }

                // The other-country 89A figure is a single amount with no detail rows attached.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A = checked((long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10 = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon();
                // The exempt-allowance total comes from txtSalAllow and is never summed from the
                // grid rows. The detail list exists only when the allowance grid has rows.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = checked((long)Math.Round(Conversion.Val(txtSalAllow.Text)));
                if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>();
                    var loopTo2 = checked(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo2; i++)
                    {
                        ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType IncSal = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType();
                        // Rows whose column-0 text starts with "Sec" send that cell's stored value
                        // as the nature; StartsWith here is case-sensitive and uses the current
                        // culture. Every other row is sent as "OTH", with the free text from
                        // column 1 as its description. Column 2 gives the amount in both cases.
                        if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                        {
                            IncSal.SalNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            IncSal.SalNatureDesc = "OTH";
                            IncSal.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                        }

                        IncSal.SalOthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(IncSal);
                    }
                }

                // Relief, net salary and income from salary are copied from the form's result
                // boxes and not recomputed here.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A = checked((long)Math.Round(Conversion.Val(txtIncreliefus89A.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.NetSalary = checked((long)Math.Round(Conversion.Val(txtSalNet.Text)));
                // The section-16 total is the rounded sum of its three sub-boxes, so it can differ
                // by rounding from the three individually rounded parts below, as with gross
                // salary.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16 = checked((long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia = checked((long)Math.Round(Conversion.Val(txtSal16iaDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii = checked((long)Math.Round(Conversion.Val(txtSal16iiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii = checked((long)Math.Round(Conversion.Val(txtSal16iiiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal = checked((long)Math.Round(Conversion.Val(txtSalIncome.Text)));
                // The house-property type is the first character of the combo text. An empty combo
                // sends an empty string instead of leaving the field unassigned.
                if (Operators.CompareString(cboHPType.Text, "", false) == 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }

                // House-property figures are copied box by box; the annual value, the standard
                // deduction and the total are taken as the form shows them, with no arithmetic
                // linking them here.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived = checked((long)Math.Round(Conversion.Val(txtHPRent.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth = checked((long)Math.Round(Conversion.Val(txtHPMuncipal.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue = checked((long)Math.Round(Conversion.Val(txtHPAnnu.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction = checked((long)Math.Round(Conversion.Val(txtHP30.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable = checked((long)Math.Round(Conversion.Val(txtHpInterest.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd = checked((long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP = checked((long)Math.Round(Conversion.Val(txtHouseIncome.Text)));
                // The other-source total comes from txtOtherIncome. The detail grid below is sent
                // only when it has rows, and its amounts are never summed to check this total.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherIncome.Text)));
                // Other-source grid layout: column 0 is a nature code, column 1 is either a
                // country entry or a free description, and column 2 is the amount. Three cases are
                // chosen by exact comparison of column 0: "NOT89A", any code other than "OTH", and
                // "OTH" itself.
                if (sprOS_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson();
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>();
                    var loopTo3 = checked(sprOS_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo3; i++)
                    {
                        var othsrc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson();
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            othsrc.OthSrcNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 0].Value));
                            othsrc.NOT89A = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson>();
                            var Notified89a = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson();
                            // For a NOT89A row a one-item NOT89A list is built. The country code
                            // is the trimmed text before the first dash in column 1, so "XX -
                            // Name" gives "XX"; text without a dash is used whole and untrimmed.
                            if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                            {
                                Notified89a.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                            }
                            else
                            {
                                Notified89a.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                            }

                            Notified89a.NOT89AAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value))));
                            othsrc.NOT89A.Add(Notified89a);
                        }
                        else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                        {
                            // Any code other than NOT89A and OTH, DIV included, is sent as the
                            // cell's stored value with no description.
                            othsrc.OthSrcNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            othsrc.OthSrcNatureDesc = "OTH";
                            othsrc.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        // Every row, in any of the three cases, takes its amount from column 2 and
                        // is appended before the date-range details below are attached to it.
                        othsrc.OthSrcOthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(othsrc);
                        // A DIV row also receives a five-period accrual breakdown from row 0,
                        // columns 1 to 5, of the accrual grid, and a NOT89A row receives one from
                        // row 1. These cell positions are fixed, so every DIV row in the grid
                        // carries the same breakdown, and the same holds for every NOT89A row.
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false))
                        {
                            othsrc.DividendInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson();
                            othsrc.DividendInc.DateRange = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson.DaterangeJSon();
                            othsrc.DividendInc.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
                            othsrc.DividendInc.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
                            othsrc.DividendInc.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
                            othsrc.DividendInc.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
                            othsrc.DividendInc.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));
                        }

                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            othsrc.NOT89AInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson();
                            othsrc.NOT89AInc.DateRange = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson.DaterangeJSon();
                            othsrc.NOT89AInc.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value))));
                            othsrc.NOT89AInc.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value))));
                        }
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia = checked((long)Math.Round(Conversion.Val(txtDed57iia.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS = checked((long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text)));
                // Gross total income, with and without the 112A gain, comes straight from the
                // form's computed boxes.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome = checked((long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A = checked((long)Math.Round(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text)));

                // Deductions
                ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson();
                // This first pass over the deduction grid fills UsrDeductUndChapVIA from column 1.
                // Column 0 holds a section code that is matched exactly and case-sensitively.
                // Blank codes are skipped and codes not listed are ignored. The codes are tested
                // with independent ifs rather than else-if, and when two rows share a code, the
                // later row's amount replaces the earlier one.
                var loopTo4 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo4; i++)
                {
                    if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80C", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            // PRANNum is taken from column 3 of any 80CCC, 80CCDEmployeeOrSE or
                            // 80CCD1B row. When several such rows exist, the last one in grid
                            // order sets the value.
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployeeOrSE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCD1B", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployer", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80D", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DD", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DDB", false) == 0)
                        {
                            // For an 80DDB row, the trimmed column-3 text is turned into a number
                            // by TPITRMod1.get80DDBUserTypeInt, and the stored value in column 4
                            // gives the disease name.
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[i, 3].Text));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 4].Value));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80E", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80G", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GG", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            // An 80GG row also supplies Form10BAAckNum from its column-3 text.
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80U", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCH", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }
                    }
                }

                // This Chapter VI-A total comes from txtDeduction and does not depend on the row
                // amounts read above.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtDeduction.Text)));

                // Deduction
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.DeductundchapviaJson();
                // The second pass over the same grid uses the same skip and matching rules but
                // reads column 2 into DeductUndChapVIA. It sets no extra fields such as PRAN or
                // the 80DDB details, and its total is taken from txtTotalDeduction.
                var loopTo5 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo5; i++)
                {
                    if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80C", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployeeOrSE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCD1B", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployer", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80D", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DD", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DDB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80E", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80G", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GG", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80U", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCH", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeduction.Text)));
                // Total income is copied from its result box, independent of the deduction totals
                // written just above.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome = checked((long)Math.Round(Conversion.Val(txtTotalIncome.Text)));
                // Exempt-income details, and the total from txtExemptOth, are sent only when the
                // grid has rows. Rows starting with "Sec", or equal to exactly "Agriculture
                // Income", keep their stored nature value; all other rows become "OTH" with column
                // 1 as the description. The non-short-circuit | evaluates both tests, which has no
                // side effects here.
                if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10 = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json();
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>();
                    var loopTo6 = checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo6; i++)
                    {
                        var agr = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson();
                        if (sprExemptIncome_Sheet1.Cells[i, 0].Text.StartsWith("Sec") | Operators.CompareString(sprExemptIncome_Sheet1.Cells[i, 0].Text, "Agriculture Income", false) == 0)
                        {
                            agr.NatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            agr.NatureDesc = "OTH";
                            agr.OthNatOfInc = sprExemptIncome_Sheet1.Cells[i, 1].Text;
                        }

                        agr.OthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.Add(agr);
                    }

                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total = checked((long)Math.Round(Conversion.Val(txtExemptOth.Text)));
                }

                // 112A
                if (Conversion.Val(txtCGSale.Text) > 0d | Conversion.Val(txtCGCost.Text) > 0d)
                {
                    // The capital-gain block is created only when the sale value or the cost is
                    // positive. A gain box filled while both of those are zero is therefore not
                    // sent.
                    ITR.ITR.ITR1.LTCG112A = new ITR1U_25MainJson.ITRJson.LTCG112AJSon();
                    ITR.ITR.ITR1.LTCG112A.TotSaleCnsdrn = checked((long)Math.Round(Conversion.Val(txtCGSale.Text)));
                    ITR.ITR.ITR1.LTCG112A.TotCstAcqisn = checked((long)Math.Round(Conversion.Val(txtCGCost.Text)));
                    ITR.ITR.ITR1.LTCG112A.LongCap112A = checked((long)Math.Round(Conversion.Val(txtLTCG112A.Text)));
                }

                // Tax computation
                ITR.ITR.ITR1.ITR1_TaxComputation = new ITR1U_25MainJson.ITRJson.ITR1_TaxcomputationJSon();
                // Tax computation values are copied from the form's computed boxes. Apart from the
                // salary and section-16 sums earlier, this method performs no tax arithmetic, so
                // consistency between these figures depends on the form.
                ITR.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable = checked((long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.Rebate87A = checked((long)Math.Round(Conversion.Val(txt87A.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate = checked((long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.EducationCess = checked((long)Math.Round(Conversion.Val(txtEducationCess.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability = checked((long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.Section89 = checked((long)Math.Round(Conversion.Val(txtRelief89.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability = checked((long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay = checked((long)Math.Round(Conversion.Val(txtTotIntrstPayable.Text)));
                // The interest sub-object is always created, so the four interest and fee fields
                // are sent even when they are all zero.
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay = new ITR1U_25MainJson.ITRJson.ITR1_TaxcomputationJSon.IntrstpayJson();
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A = checked((long)Math.Round(Conversion.Val(txtInterest234A.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B = checked((long)Math.Round(Conversion.Val(txtInterest234B.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C = checked((long)Math.Round(Conversion.Val(txtInterest234C.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F = checked((long)Math.Round(Conversion.Val(txtInterest234F.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay = checked((long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text)));

                // Tax paid
                ITR.ITR.ITR1.TaxPaid = new ITR1U_25MainJson.ITRJson.TaxpaidJSon();
                ITR.ITR.ITR1.TaxPaid.TaxesPaid = new ITR1U_25MainJson.ITRJson.TaxpaidJSon.TaxespaidJson();
                // Tax-paid figures are always written, with 0 for empty boxes. The total comes
                // from its own box rather than from adding the four lines above it.
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax = checked((long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TDS = checked((long)Math.Round(Conversion.Val(txtTDSPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TCS = checked((long)Math.Round(Conversion.Val(txtTCSPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax = checked((long)Math.Round(Conversion.Val(txtSATaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid = checked((long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.BalTaxPayable = checked((long)Math.Round(Conversion.Val(txtTaxPayable.Text)));

                // Refund
                ITR.ITR.ITR1.Refund = new ITR1U_25MainJson.ITRJson.RefundJSon();
                // The refund amount is always written, even when it is 0.
                ITR.ITR.ITR1.Refund.RefundDue = checked((long)Math.Round(Conversion.Val(txtRefund.Text)));
                // Bank account
                ITR.ITR.ITR1.Refund.BankAccountDtls = new ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson();
                // The additional-bank list is always created, even for an empty bank grid, so the
                // refund section always carries a list, which may be empty.
                ITR.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>();
                short lastBankRow, loopTo7;
                // The bound is cast to short inside checked arithmetic, so a grid with more than
                // 32768 rows throws OverflowException. An empty grid gives -1, and the loop body
                // never runs.
                var loopTo7__1 = checked(lastBankRow = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1));
                for (loopTo7 = 0; loopTo7 <= loopTo7__1; loopTo7 = checked((short)unchecked(loopTo7 + 1)))
                {
                    var BankD = new ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson();
                    // Bank grid columns: 0 IFSC, upper-cased; 1 bank name; 2 account number; 3
                    // stored account-type value; 4 refund choice. The refund choice becomes the
                    // string "true" only for exactly "Yes" and the string "false" otherwise.
                    BankD.IFSCCode = Strings.UCase(sprSchBA_Sheet1.Cells[(int)loopTo7, 0].Text);
                    BankD.BankName = sprSchBA_Sheet1.Cells[(int)loopTo7, 1].Text;
                    BankD.BankAccountNo = sprSchBA_Sheet1.Cells[(int)loopTo7, 2].Text;
                    BankD.AccountType = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSchBA_Sheet1.Cells[(int)loopTo7, 3].Value));
                    BankD.UseForRefund = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprSchBA_Sheet1.Cells[(int)loopTo7, 4].Text, "Yes", false) == 0, "true", "false"));
                    ITR.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails.Add(BankD);
                }

                // Schedule 80G
                if (Conversion.Val(txtTotalDonat80G.Text) > 0d | Conversion.Val(txtTotEligibleDonat80G.Text) > 0d)
                {
                    // Schedule 80G is built only when the total or the eligible box is positive.
                    // Inside it, each of the four donee categories (grids 80GA to 80GD) is added
                    // only when its grid has rows, with totals from the matching A to D boxes. The
                    // overall totals are written whenever the schedule exists.
                    ITR.ITR.ITR1.Schedule80G = new ITR1U_25MainJson.ITRJson.Schedule80gJSon();
                    if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don100Percent = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don100percentJson();
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        var loopTo8 = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo8; i++)
                        {
                            var Don100 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            // Donee grid columns, shared by all four category grids: 0 name, 1
                            // address, 2 city, 3 state text passed through TPITRMod1.EncodeState,
                            // 4 PIN, 5 PAN, 6 ARN, 7 cash amount, 8 other-mode amount, 9 total, 10
                            // eligible amount.
                            Don100.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                            Don100.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                            Don100.ArnNbr = spr80GA_Sheet1.Cells[i, 6].Text;
                            Don100.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                            Don100.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                            Don100.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                            Don100.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                            Don100.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value))));
                            Don100.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));
                            Don100.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));
                            Don100.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
                            Don100.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 10].Value))));
                            ITR.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Add(Don100);
                        }

                        // Category totals come from the form's text boxes and are never summed
                        // from the rows just read, so a mismatch between the rows and these boxes
                        // passes through unchanged.
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
                    }

                    if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don50percentnoapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        var loopTo9 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo9; i++)
                        {
                            var Don50 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            Don50.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
                            Don50.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                            Don50.ArnNbr = spr80GB_Sheet1.Cells[i, 6].Text;
                            Don50.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                            Don50.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                            Don50.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                            Don50.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                            Don50.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value))));
                            Don50.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));
                            Don50.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));
                            Don50.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
                            Don50.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 10].Value))));
                            ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(Don50);
                        }

                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
                    }

                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don100percentapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                        {
                            var loopTo10 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
                            for (i = 0; i <= loopTo10; i++)
                            {
                                var Don100 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don100.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                                Don100.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                                Don100.ArnNbr = spr80GC_Sheet1.Cells[i, 6].Text;
                                Don100.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                                Don100.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                                Don100.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                                Don100.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                                Don100.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));
                                Don100.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));
                                Don100.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));
                                Don100.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
                                Don100.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 10].Value))));
                                ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(Don100);
                            }
                        }

                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
                    }

                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don50percentapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                        {
                            var loopTo11 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
                            for (i = 0; i <= loopTo11; i++)
                            {
                                var Don50 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don50.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                                Don50.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                                Don50.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                                Don50.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                                Don50.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                                Don50.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                                Don50.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                                Don50.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
                                Don50.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));
                                Don50.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));
                                Don50.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));
                                Don50.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));
                                ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Don50);
                            }
                        }

                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
                    }

                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text)));
                }

                // 80GGA
                ITR.ITR.ITR1.Schedule80GGA = new ITR1U_25MainJson.ITRJson.Schedule80ggaJSon();
                // The 80GGA schedule object and its four totals are always written, even when the
                // grid is empty; only the detail list depends on the grid having rows.
                if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR1U_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>();
                    var loopTo12 = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo12; i++)
                    {
                        var Deta80gga = new ITR1U_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson();
                        // 80GGA columns: 0 relevant clause, 1 donee name, 2 address, 3 city, 4
                        // state, 5 PIN (sent only when non-blank after trimming), 6 PAN, 7 cash, 8
                        // other mode, 9 total, 10 eligible. Column 11, read out of order, holds
                        // the cash-donation date, which is sent only when it parses.
                        Deta80gga.RelevantClauseUndrDedClaimed = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 0].Value));
                        Deta80gga.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                        Deta80gga.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                        Deta80gga.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                        Deta80gga.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                        Deta80gga.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                        if (Operators.CompareString(Strings.Trim(spr80GGA_Sheet1.Cells[i, 5].Text), "", false) != 0)
                            Deta80gga.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text)));
                        Deta80gga.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                        Deta80gga.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value))));
                        if (Information.IsDate(spr80GGA_Sheet1.Cells[i, 11].Text))
                        {
                            Deta80gga.DonationAmtCashDate = Strings.Format(Conversions.ToDate(spr80GGA_Sheet1.Cells[i, 11].Text), "yyyy-MM-dd");
                        }

                        Deta80gga.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value))));
                        Deta80gga.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value))));
                        Deta80gga.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value))));
                        ITR.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(Deta80gga);
                    }
                }

                ITR.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));

                // Schedule 80D
                ITR.ITR.ITR1.Schedule80D = new ITR1U_25MainJson.ITRJson.Schedule80dJSon();
                // Schedule 80D and its self-and-family section are always created, whatever was
                // entered.
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
                // Senior-citizen combos map "Yes" to Y and "No" to N. Any other text, including an
                // empty combo, falls to a third code: S here and P for the parents' combo below.
                if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
                if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)Math.Round(Conversion.Val(txtParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                // The eligible deduction is copied from its box; the premium, check-up and medical
                // amounts above are not added up here.
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
                // Each of the four insurer lists is built only when its premium box is positive,
                // from its own grid: 1a self, 1b self senior, 2a parents, 2b parents senior.
                // Columns are 0 insurer, 1 policy number and 2 amount, parsed from the display
                // text. TotalPayments repeats the premium box value; it is not a sum of the rows.
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo13, loopTo14;
                    // Uses the same short-typed bound as the bank loop: more than 32768 rows
                    // throws, and zero rows leave an empty list.
                    var loopTo14__1 = checked(loopTo13 = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo14 = 0; loopTo14 <= loopTo14__1; loopTo14 = checked((short)unchecked(loopTo14 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                }

                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo15, loopTo16;
                    var loopTo16__1 = checked(loopTo15 = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo16 = 0; loopTo16 <= loopTo16__1; loopTo16 = checked((short)unchecked(loopTo16 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                }

                if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo17, loopTo18;
                    var loopTo18__1 = checked(loopTo17 = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo18 = 0; loopTo18 <= loopTo18__1; loopTo18 = checked((short)unchecked(loopTo18 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                }

                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsSrCtznHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo19, loopTo20;
                    var loopTo20__1 = checked(loopTo19 = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo20 = 0; loopTo20 <= loopTo20__1; loopTo20 = checked((short)unchecked(loopTo20 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                }

                // Schedule 80 DD
                if (spr80DD_Sheet1.NonEmptyRowCount > 0)
                {
                    // Schedule 80DD is one record, not a list. Each grid row overwrites the same
                    // fields, so with several rows only the last row's values remain. Columns: 0
                    // nature, 1 amount, 2 dependent type, 3 PAN, 4 Aadhaar, 5 disability type, 6
                    // acknowledgement number, 7 UDID.
                    ITR.ITR.ITR1.Schedule80DD = new ITR1U_25MainJson.ITRJson.Schedule80DDJSon();
                    var loopTo21 = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo21; i++)
                    {
                        ITR.ITR.ITR1.Schedule80DD.NatureOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.Schedule80DD.DeductionAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.Schedule80DD.DependentType = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 2].Value));
                        ITR.ITR.ITR1.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                        ITR.ITR.ITR1.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                        ITR.ITR.ITR1.Schedule80DD.TypeOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 5].Value));
                        ITR.ITR.ITR1.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                        ITR.ITR.ITR1.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                    }
                }

                // Schedule 80 U
                if (spr80U_Sheet1.NonEmptyRowCount > 0)
                {
                    // Schedule 80U is also one record, and the last row's values remain. Columns:
                    // 0 nature, 1 amount, 2 disability type, 3 acknowledgement number, 4 UDID.
                    ITR.ITR.ITR1.Schedule80U = new ITR1U_25MainJson.ITRJson.Schedule80UJSon();
                    var loopTo22 = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo22; i++)
                    {
                        ITR.ITR.ITR1.Schedule80U.NatureOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.Schedule80U.DeductionAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.Schedule80U.TypeOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 2].Value));
                        ITR.ITR.ITR1.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                        ITR.ITR.ITR1.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                    }
                }

                // Schedule 80 GGC
                if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
                {
                    // 80GGC rows: the date in column 0 is sent only when it parses. Columns 1 to 4
                    // are cash, other mode, total and eligible, parsed from display text. Column 5
                    // is the transaction reference, and column 6 is the IFSC, which here is not
                    // upper-cased, unlike in the bank grid.
                    ITR.ITR.ITR1.Schedule80GGC = new ITR1U_25MainJson.ITRJson.Schedule80GGCJSon();
                    ITR.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails = new List<ITR1U_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson>();
                    var loopTo23 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo23; i++)
                    {
                        var Det80GGC = new ITR1U_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson();
                        if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        {
                            Det80GGC.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                        }

                        Det80GGC.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                        Det80GGC.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                        Det80GGC.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                        Det80GGC.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                        Det80GGC.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                        Det80GGC.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                        ITR.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails.Add(Det80GGC);
                    }

                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
                }

                // Schedule 80 E
                if (Conversion.Val(txtTot80E.Text) > 0d)
                {
                    // The 80E schedule depends on the total box being positive, not on the grid
                    // having rows. A positive total with an empty grid sends an empty detail list.
                    // The 80EE, 80EEA and 80EEB schedules below use the same condition and the
                    // same first seven columns.
                    ITR.ITR.ITR1.Schedule80E = new ITR1U_25MainJson.ITRJson.Schedule80EJSon();
                    ITR.ITR.ITR1.Schedule80E.Schedule80EDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                    var loopTo24 = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo24; i++)
                    {
                        var Sch80E = new ITR1U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                        // Column 0's stored value is trimmed through a late-bound call to Trim,
                        // which works when the cell holds a string. Columns 1 and 2 are trimmed
                        // text. Column 3 is the loan date, sent only when it parses, and columns 4
                        // to 6 are the total loan, the outstanding amount and the interest.
                        Sch80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80E_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch80E.BankOrInstnName = sprInt80E_Sheet1.Cells[i, 1].Text.Trim();
                        Sch80E.LoanAccNoOfBankOrInstnRefNo = sprInt80E_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text)) { Sch80E.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }
                        Sch80E.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Text)));
                        Sch80E.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Text)));
                        Sch80E.Interest80E = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80E.Schedule80EDtls.Add(Sch80E);
                    }

                    ITR.ITR.ITR1.Schedule80E.TotalInterest80E = checked((long)Math.Round(Conversion.Val(txtTot80E.Text)));
                }

                // Schedule 80 EE
                if (Conversion.Val(txtTot80EE.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EE = new ITR1U_25MainJson.ITRJson.Schedule80EEJson();
                    ITR.ITR.ITR1.Schedule80EE.Schedule80EEDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                    var loopTo25 = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo25; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EE_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EE_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EE_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EE = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80EE.Schedule80EEDtls.Add(Sch);
                    }

                    ITR.ITR.ITR1.Schedule80EE.TotalInterest80EE = checked((long)Math.Round(Conversion.Val(txtTot80EE.Text)));
                }

                // Schedule 80 EEA
                if (Conversion.Val(txtTot80EEA.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EEA = new ITR1U_25MainJson.ITRJson.Schedule80EEAJSon();
                    ITR.ITR.ITR1.Schedule80EEA.Schedule80EEADtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                    var loopTo26 = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo26; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EEA_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EEA_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EEA_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EEA = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80EEA.Schedule80EEADtls.Add(Sch);
                    }

                    // 80EEA also carries the stamp-duty value from its own box, written whenever
                    // the schedule exists.
                    ITR.ITR.ITR1.Schedule80EEA.PropStmpDtyVal = checked((long)Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
                    ITR.ITR.ITR1.Schedule80EEA.TotalInterest80EEA = checked((long)Math.Round(Conversion.Val(txtTot80EEA.Text)));
                }

                // Schedule 80 EEB
                if (Conversion.Val(txtTot80EEB.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EEB = new ITR1U_25MainJson.ITRJson.Schedule80EEBJSon();
                    ITR.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                    var loopTo27 = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo27; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EEB_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EEB_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EEB_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EEB = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Text)));
                        // 80EEB adds the vehicle registration number from column 7, copied as
                        // typed.
                        Sch.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                        ITR.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.Add(Sch);
                    }

                    ITR.ITR.ITR1.Schedule80EEB.TotalInterest80EEB = checked((long)Math.Round(Conversion.Val(txtTot80EEB.Text)));
                }

                // Schedule 80 C
                if (spr80CDetails_Sheet1.NonEmptyRowCount > 0)
                {
                    // 80C detail rows take the amount from column 0 and an identification number
                    // from column 1; the total comes from txtTot80C.
                    ITR.ITR.ITR1.Schedule80C = new ITR1U_25MainJson.ITRJson.Schedule80CJSon();
                    ITR.ITR.ITR1.Schedule80C.Schedule80CDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                    var loopTo28 = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo28; i++)
                    {
                        var Sch80c = new ITR1U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                        Sch80c.Amount = checked((long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Text)));
                        Sch80c.IdentificationNo = spr80CDetails_Sheet1.Cells[i, 1].Text;
                        ITR.ITR.ITR1.Schedule80C.Schedule80CDtls.Add(Sch80c);
                    }

                    ITR.ITR.ITR1.Schedule80C.TotalAmt = checked((long)Math.Round(Conversion.Val(txtTot80C.Text)));
                }

                // Schedule Us 24 B
                if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
                {
                    // The 24B schedule is sent only when its grid has rows, and the total comes
                    // from txttotHPInt.
                    ITR.ITR.ITR1.ScheduleUs24B = new ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon();
                    ITR.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls = new List<ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
                    var loopTo29 = checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo29; i++)
                    {
                        var NewLot = new ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
                        {
                            NewLot.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[i, 0].Value);
                            NewLot.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[i, 1].Text);
                            NewLot.LoanAccNoOfBankOrInstnRefNo = sprHPInterest_Sheet1.Cells[i, 2].Text;
                            if (Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                            {
                                NewLot.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                            }

                            // Unlike most amounts here, the three loan figures use
                            // Conversions.ToLong on display text. It throws for blank or
                            // non-numeric cells instead of giving 0, so each listed row needs all
                            // three amounts filled for the build to succeed.
                            NewLot.TotalLoanAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 4].Text);
                            NewLot.LoanOutstndngAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 5].Text);
                            NewLot.InterestUs24B = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 6].Text);
                        }

                        ITR.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls.Add(NewLot);
                    }

                    ITR.ITR.ITR1.ScheduleUs24B.TotalInterestUs24B = checked((long)Math.Round(Conversion.Val(txttotHPInt.Text)));
                }

                // Schedule EA 10(13A)
                if (!blnNewTaxRegime && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
                {
                    // The HRA schedule is sent only when blnNewTaxRegime is false and the
                    // place-of-work cell (row 0, column 1) has text. Its fields come from column 1
                    // of rows 0 to 8 in a fixed order, so the grid's row order determines the
                    // mapping.
                    ITR.ITR.ITR1.ScheduleEA10_13A = new ITR1U_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                    ITR.ITR.ITR1.ScheduleEA10_13A.Placeofwork = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[0, 1].Value));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[1, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[3, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.BasicSalary = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[4, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[5, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[6, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[7, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[8, 1].Value))));
                }

                // TDS On salaries
                if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.TDSonSalaries = new ITR1U_25MainJson.ITRJson.TdsonsalariesJSon();
                    ITR.ITR.ITR1.TDSonSalaries.TDSonSalary = new List<ITR1U_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson>();
                    var loopTo30 = checked(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo30; i++)
                    {
                        var TDSONSAL = new ITR1U_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson();
                        TDSONSAL.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        // TDS-on-salary columns: 0 TAN, 1 employer name, 2 chargeable income, 3
                        // tax deducted. The total comes from txtTotTaxDeductedFrmSal.
                        TDSONSAL.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                        TDSONSAL.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                        TDSONSAL.IncChrgSal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 2].Value))));
                        TDSONSAL.TotalTDSSal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 3].Value))));
                        ITR.ITR.ITR1.TDSonSalaries.TDSonSalary.Add(TDSONSAL);
                    }

                    ITR.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries = checked((long)Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text)));
                }

                // TDS on others
                if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.TDSonOthThanSals = new ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon();
                    ITR.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal = new List<ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson>();
                    var loopTo31 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo31; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        // TDS-other-than-salary columns: 0 TAN, 1 deductor name, 2 amount, 3
                        // deduction year as its stored value, 4 total TDS, 5 amount claimed, 6
                        // section.
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16A_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16A_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.AmtForTaxDeduct = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 2].Value))));
                        TDSONOTH.DeductedYr = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 3].Value));
                        TDSONOTH.TotTDSOnAmtPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value))));
                        TDSONOTH.ClaimOutOfTotTDSOnAmtPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value))));
                        TDSONOTH.TDSSection = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value));
                        ITR.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Add(TDSONOTH);
                    }

                    ITR.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals = checked((long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text)));
                }

                // TDS 26QC
                if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ScheduleTDS3Dtls = new ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon();
                    // Here the total is written before the rows are read.
                    ITR.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details = checked((long)Math.Round(Conversion.Val(txtTDS26QC.Text)));
                    ITR.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details = new List<ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>();
                    var loopTo32 = checked(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo32; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson();
                        TDSONOTH.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.AadhaarofTenant = sprTDS26QC_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.NameOfTenant = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                        TDSONOTH.GrsRcptToTaxDeduct = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 3].Value))));
                        // The year in column 4 goes through Val before ToString, so a numeric year
                        // such as 2024 comes out as "2024", and text that does not start with
                        // digits becomes "0".
                        TDSONOTH.DeductedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 4].Value)));
                        TDSONOTH.TDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 5].Value))));
                        TDSONOTH.TDSClaimed = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 6].Value))));
                        TDSONOTH.TDSSection = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 7].Value));
                        ITR.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Add(TDSONOTH);
                    }
                }

                // TCS
                if (sprTCS_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ScheduleTCS = new ITR1U_25MainJson.ITRJson.ScheduletcsJSon();
                    // TCS follows the same shape as the 26QC schedule: the total is written first,
                    // and the year passes through Val. The columns are TAN, name, amount
                    // collected, year, total TCS and amount claimed.
                    ITR.ITR.ITR1.ScheduleTCS.TotalSchTCS = checked((long)Math.Round(Conversion.Val(txtTotalTCS.Text)));
                    ITR.ITR.ITR1.ScheduleTCS.TCS = new List<ITR1U_25MainJson.ITRJson.ScheduletcsJSon.TCSJson>();
                    var loopTo33 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo33; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.ScheduletcsJSon.TCSJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.AmtTaxCollected = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 2].Value))));
                        TDSONOTH.CollectedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value)));
                        TDSONOTH.TotalTCS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value))));
                        TDSONOTH.AmtTCSClaimedThisYear = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value))));
                        ITR.ITR.ITR1.ScheduleTCS.TCS.Add(TDSONOTH);
                    }
                }

                // Tax payment
                if (sprTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.TaxPayments = new ITR1U_25MainJson.ITRJson.TaxpaymentsJSon();
                    ITR.ITR.ITR1.TaxPayments.TaxPayment = new List<ITR1U_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>();
                    var loopTo34 = checked(sprTxPayment_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo34; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson();
                        // PaymentType from column 0 is included only when blnSaveReturn is set;
                        // otherwise it stays unassigned.
                        if (blnSaveReturn)
                        {
                            Taxp.PaymentType = sprTxPayment_Sheet1.Cells[i, 0].Text;
                        }

                        // A blank BSR cell becomes "0" through IIf. Otherwise the cell text is
                        // sent unchanged. IIf evaluates both branches, which has no side effects
                        // here.
                        Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprTxPayment_Sheet1.Cells[i, 1].Text, "", false) == 0, 0, sprTxPayment_Sheet1.Cells[i, 1].Text));
                        if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                        {
                            Taxp.DateDep = Strings.Format(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                        }

                        // A blank challan serial becomes 0. Non-numeric text makes
                        // Conversions.ToLong throw, which ends the build.
                        Taxp.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf(Operators.CompareString(sprTxPayment_Sheet1.Cells[i, 3].Text, "", false) == 0, 0, sprTxPayment_Sheet1.Cells[i, 3].Text));
                        Taxp.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTxPayment_Sheet1.Cells[i, 4].Value))));
                        ITR.ITR.ITR1.TaxPayments.TaxPayment.Add(Taxp);
                    }

                    // The total of the tax payments comes from txtTotAdvTxAmt and is not summed
                    // from the rows.
                    ITR.ITR.ITR1.TaxPayments.TotalTaxPayments = checked((long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text)));
                }

                // Verification
                ITR.ITR.ITR1.Verification = new ITR1U_25MainJson.ITRJson.VerificationJSon();
                ITR.ITR.ITR1.Verification.Declaration = new ITR1U_25MainJson.ITRJson.VerificationJSon.DeclarationJson();
                // The verification name, father's name and PAN are trimmed. The verification PAN
                // comes from its own box and is not checked against the PAN in PersonalInfo.
                ITR.ITR.ITR1.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
                ITR.ITR.ITR1.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
                ITR.ITR.ITR1.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
                // Capacity is the untrimmed text before the first dash of the combo. Without a
                // dash, an empty string is sent.
                if (cboCapacity.Text.Contains("-"))
                {
                    ITR.ITR.ITR1.Verification.Capacity = cboCapacity.Text.Split('-')[0];
                }
                else
                {
                    ITR.ITR.ITR1.Verification.Capacity = "";
                }

                ITR.ITR.ITR1.Verification.Place = Strings.Trim(txtFormPlace.Text);
                // CompareString treats null as an empty string, so this test passes exactly when
                // the TRP identification box has text, and only then is the preparer block
                // written.
                if (Operators.CompareString(txtTRPIDNo.Text, (string)null, false) != 0)
                {
                    ITR.ITR.ITR1.TaxReturnPreparer = new ITR1U_25MainJson.ITRJson.TaxreturnpreparerJSon();
                    ITR.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP = Strings.Trim(txtTRPIDNo.Text);
                    ITR.ITR.ITR1.TaxReturnPreparer.NameOfTRP = txtNameOfTRP.Text;
                    // The reimbursement amount follows the usual Val rule, so an empty box sends
                    // 0.
                    ITR.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov = checked((long)Math.Round(Conversion.Val(txtTRPAmount.Text)));
                }

                // 139(8A)
                ITR.ITR.ITR1.PartA_139_8A = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson();
                // Part A for 139(8A) takes its PAN, name and Aadhaar from boxes on its own tab,
                // not from the personal-info fields above.
                ITR.ITR.ITR1.PartA_139_8A.PAN = mskITRUpan.Text;
                ITR.ITR.ITR1.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
                ITR.ITR.ITR1.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
                if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
                }

                ITR.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
                // The assessment year here is the literal "2025", independent of the
                // TPITRMod1.strAY value used in the form header.
                ITR.ITR.ITR1.PartA_139_8A.AssessmentYear = "2025";
                ITR.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
                // Element 0 of Split always exists: an empty combo splits into one empty string,
                // so the field becomes "" and the details block below is skipped.
                ITR.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
                if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
                {
                    // The details of the earlier filing (form type, acknowledgement number and,
                    // when it parses, the filing date) are sent only when the 139 combo has text.
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.Applicable_139_8AJson();
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                    if (Information.IsDate(mskITRUDate.Text))
                    {
                        ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                    }
                }

                // LaidOutIn becomes Y only for exactly "Yes", and the updating form is always the
                // literal "ITR1".
                ITR.ITR.ITR1.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
                ITR.ITR.ITR1.PartA_139_8A.ITRFormUpdatingInc = "ITR1";
                if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
                {
                    // Each reason row sends only its column-0 stored value. The list exists only
                    // when the reasons grid has rows.
                    ITR.ITR.ITR1.PartA_139_8A.UpdatingInc = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson();
                    ITR.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                    var loopTo35 = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo35; i++)
                    {
                        var rsn = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                        rsn.ReasonsForUpdatingIncome = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReasons_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(rsn);
                    }
                }

                // The update period is the part before the first dash of its combo, or "" when the
                // combo is empty.
                ITR.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
                // The carried-forward block is written when the tax-credit combo has any text or
                // its grid has rows. UnabsorbedDepreciation is Y only for exactly "Yes". Year rows
                // take column 0 as text and columns 1 and 2 as stored values.
                if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                    ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                    if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                        ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                        var loopTo36 = checked(sprITRUReturn_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo36; i++)
                        {
                            var ud = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                            ud.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                            ud.ReturnFiledEffectFlg = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReturn_Sheet1.Cells[i, 1].Value));
                            ud.ReturnType = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReturn_Sheet1.Cells[i, 2].Value));
                            ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(ud);
                        }
                    }
                }

                // Part B
                ITR.ITR.ITR1.PartB_ATI = new ITR1U_25MainJson.ITRJson.PartB_ATIJson();
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.HeadOfIncJson();
                // Part B income heads, totals, payable and refundable figures are always written
                // from the ITRU boxes, with 0 for empty boxes. None of them are recomputed here.
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.Salaries = checked((long)Math.Round(Conversion.Val(txtITRUSal.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtITRUHP.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromBP = checked((long)Math.Round(Conversion.Val(txtITRUBP.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromCG = checked((long)Math.Round(Conversion.Val(txtITRUCG.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromOS = checked((long)Math.Round(Conversion.Val(txtITRUOS.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.Total = checked((long)Math.Round(Conversion.Val(txtITRUTotHead.Text)));
                ITR.ITR.ITR1.PartB_ATI.LatestTotInc = checked((long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text)));
                ITR.ITR.ITR1.PartB_ATI.UpdatedTotInc = checked((long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text)));
                ITR.ITR.ITR1.PartB_ATI.AmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text)));
                ITR.ITR.ITR1.PartB_ATI.AmtRefundable = checked((long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text)));
                ITR.ITR.ITR1.PartB_ATI.LastAmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text)));
                ITR.ITR.ITR1.PartB_ATI.Refund = checked((long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text)));
                ITR.ITR.ITR1.PartB_ATI.TotRefund = checked((long)Math.Round(Conversion.Val(txtITRURefundIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.FeeIncUS234F = checked((long)Math.Round(Conversion.Val(txtITRU234F.Text)));
                ITR.ITR.ITR1.PartB_ATI.RegAssessementTAX = checked((long)Math.Round(Conversion.Val(txtITRURegularSA.Text)));
                ITR.ITR.ITR1.PartB_ATI.AggrLiabilityRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.AggrLiabilityNoRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.AddtnlIncTax = checked((long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text)));
                ITR.ITR.ITR1.PartB_ATI.NetPayable = checked((long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text)));
                ITR.ITR.ITR1.PartB_ATI.TaxUS140B = checked((long)Math.Round(Conversion.Val(txtITRUTax140B.Text)));
                ITR.ITR.ITR1.PartB_ATI.TaxDue10_11 = checked((long)Math.Round(Conversion.Val(txtITRUTaxDue.Text)));
                if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT1Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = new List<ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson>();
                    var loopTo37 = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo37; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson();
                        {
                            // slno numbers the payments from 1 by turning i + 1 into a string and
                            // back into a long. Column 0 is the BSR code, with "0" when blank, and
                            // column 1 is the date. Conversions.ToLong on column 2's stored value
                            // gives 0 for a null cell but throws on non-numeric text.
                            Taxp.slno = Conversions.ToLong(checked(i + 1).ToString());
                            Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                            if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                            {
                                Taxp.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            Taxp.SrlNoOfChaln = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 2].Value));
                            Taxp.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value))));
                        }

                        ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(Taxp);
                    }

                    // Each schedule's total comes from its own box, txtITRU140B here and
                    // txtITRU140B2 below, and is not summed from the rows.
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B.Text)));
                }

                if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT2Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = new List<ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson>();
                    var loopTo38 = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo38; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson();
                        Taxp.slno = Conversions.ToLong(checked(i + 1).ToString());
                        Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                        if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                        {
                            Taxp.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                        }

                        Taxp.SrlNoOfChaln = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value));
                        // In this second schedule the amount also goes through Conversions.ToLong
                        // on the stored value instead of Val and rounding. A null cell gives 0,
                        // while non-numeric text throws.
                        Taxp.Amt = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
                        ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(Taxp);
                    }

                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B2.Text)));
                }

                // The 89 relief is the last field assigned before serialization.
                ITR.ITR.ITR1.PartB_ATI.ReleifUS89 = checked((long)Math.Round(Conversion.Val(txtITRURelifamt.Text)));

                // Convert to JSON
                string jsonstre;
                // Json.NET serializes with default settings, so the JSON names come from the class
                // members or their attributes.
                jsonstre = JsonConvert.SerializeObject(ITR);
                // File.WriteAllText replaces any existing file at streRF and writes UTF-8 without
                // a byte-order mark.
                File.WriteAllText(streRF, jsonstre);
                // Without blnSaveReturn, the file just written is passed to
                // TPITRMod1.ConvertJSONToString with argument 1, and the result stays false. With
                // blnSaveReturn the result becomes true.
                if (!blnSaveReturn)
                {
                    TPITRMod1.ConvertJSONToString(streRF, 1);
                }
                else
                {
                    functionReturnValue = true;
                }

                ITR = null;
            }
            catch (Exception ex)
            {
                // Any exception from parsing, overflow, grid access, file writing or the
                // conversion call ends up here. The error is logged under this fixed label, passed
                // by ref, and then reported. An exception after the write leaves the file on disk
                // even though the method returns false.
                var argErrorName = "frmITR1 - GenerateJson()";
                ClsError.LogError(ref argErrorName);
                ClsError.ReportErrors();
            }

            return functionReturnValue;
        }
    }
}
