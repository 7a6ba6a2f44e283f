/*
 * Builds the ITR-1 return as JSON from this form's text boxes and FarPoint sheets, and handles the
 * form's buttons, sheets and text boxes. GenerateJson reads the controls in a fixed order, fills
 * an ITR1_25MainJson tree and writes it with Json.NET. The blnSaveReturn field decides what
 * happens next: PicSave_Click sets it to keep a saved copy and get true back, and otherwise the
 * file is handed to TPITRMod1.ConvertJSONToString. PicSave_Click and
 * cboReturnType_SelectedIndexChanged build the same file names, so a saved return is found again
 * when its type is picked. Sheet Change and box TextChanged handlers chain, so writing one box
 * recomputes the totals that depend on it.
 */
using BriteRex.API21;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FileSystem = Microsoft.VisualBasic.FileSystem;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.OleDb;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Diagnostics;
using System.Drawing.Imaging;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using static ElvaTec.clsLogin;

// Members that the files of frmITR1_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR1_24
    {

        /// <summary>
        /// Returns true only when blnSaveReturn is set and the file has been written. On the other
        /// path it writes the file, passes it to TPITRMod1.ConvertJSONToString with argument 1 and
        /// returns false. An exception anywhere is logged and reported and also gives false. streRF
        /// is used both as the target path and as the value stored in filePath.
        /// </summary>
        private bool GenerateJson(string streRF)
        {
            // Starts false. Only the save branch at the end sets it to true, so a normal export
            // and a caught exception both return false.
            bool functionReturnValue = false;
            try
            {
                // The target path is recorded before any building starts, so filePath holds it
                // even when a later step throws.
                filePath = streRF;
                // The root object and the two levels below it are created first. Every later
                // section hangs off objjsondetails.ITR.ITR1, and a section that is never assigned
                // stays null in the tree.
                var objjsondetails = new ITR1_25MainJson();
                objjsondetails.ITR = new ITR1_25MainJson.ITRJson();
                objjsondetails.ITR.ITR1 = new ITR1_25MainJson.ITRJson.ITR1Json();

                // 1. Creation Info
                objjsondetails.ITR.ITR1.CreationInfo = new ITR1_25MainJson.ITRJson.CreationinfoJson();
                // The version comes from Application.ProductVersion, the running assembly's
                // product version string. Both creator fields below take the same
                // TPITRMod1.strSWID value.
                objjsondetails.ITR.ITR1.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
                objjsondetails.ITR.ITR1.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
                objjsondetails.ITR.ITR1.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
                // Strings.Format with "yyyy-MM-dd" writes a date such as 2025-07-31. Every date in
                // the tree uses this same pattern, whatever the culture used to show dates on the
                // form.
                objjsondetails.ITR.ITR1.CreationInfo.JSONCreationDate = Strings.Format(DateTime.Now, "yyyy-MM-dd");
                // The intermediary city is trimmed and written only when something is left. A
                // blank box leaves the field at the JSON class default.
                if ("" != Strings.Trim(txtIntermediaryCity.Text))
                {
                    objjsondetails.ITR.ITR1.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
                }
                // Digest is the fixed text "-". Nothing in this method computes a hash of the
                // content.
                objjsondetails.ITR.ITR1.CreationInfo.Digest = "-";

                // 2.Form_ITR1
                objjsondetails.ITR.ITR1.Form_ITR1 = new ITR1_25MainJson.ITRJson.Form_ITR1Json();
                objjsondetails.ITR.ITR1.Form_ITR1.FormName = "ITR-1";
                objjsondetails.ITR.ITR1.Form_ITR1.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
                // Mid(strAY, 1, 4) keeps the first four characters, so an assessment year held as
                // "2025-26" is written as "2025".
                objjsondetails.ITR.ITR1.Form_ITR1.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

                //3.Personal Info
                objjsondetails.ITR.ITR1.PersonalInfo = new ITR1_25MainJson.ITRJson.PersonalinfoJson();
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName = new ITR1_25MainJson.ITRJson.PersonalinfoJson.AssesseenameJson();
                // The three name parts are trimmed. The PAN and the address lines below are copied
                // exactly as typed, including any leading or trailing spaces.
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
                objjsondetails.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
                // The PAN comes straight from the masked box text with no trimming or case change.
                objjsondetails.ITR.ITR1.PersonalInfo.PAN = txtPAN.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address = new ITR1_25MainJson.ITRJson.PersonalinfoJson.AddressJon();
                objjsondetails.ITR.ITR1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text;
                // ResidenceName is written only when the second address line is not empty. The
                // line is not trimmed first, so a line of spaces still counts as filled.
                if ("" != txtAddress2.Text)
                    objjsondetails.ITR.ITR1.PersonalInfo.Address.ResidenceName = txtAddress2.Text;

                objjsondetails.ITR.ITR1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text;
                objjsondetails.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text;
                // EncodeState turns the state name shown in the combo into the code written to the
                // file. The same helper handles the donee states in the 80G and 80GGA schedules.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
                // The country code is the fixed string "91". The mobile country code two lines
                // down is the same value converted to an integer.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.CountryCode = "91";
                // Val decides whether a PIN is present, so blank or zero text writes nothing.
                // ToInteger then parses the whole text: a PIN typed with a space or a letter
                // passes Val but makes ToInteger throw, and the outer catch ends the export with
                // false.
                if (Conversion.Val(txtPIN.Text) > 0)
                    objjsondetails.ITR.ITR1.PersonalInfo.Address.PinCode = Conversions.ToInteger(txtPIN.Text);

                objjsondetails.ITR.ITR1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
                // Val reads digits and skips spaces, so "12345 67890" becomes 1234567890. A blank
                // box gives 0, which is written as is rather than left out.
                objjsondetails.ITR.ITR1.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
                objjsondetails.ITR.ITR1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
                // The date of birth is written only when IsDate accepts the mask text. A
                // half-filled mask leaves DOB unset.
                if (Information.IsDate(mskDOB.Text))
                    objjsondetails.ITR.ITR1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");

                // A category written as "label:code" gives the trimmed text between the first and
                // second colon. An empty combo gives "NA". Any other text without a colon leaves
                // the field unset.
                if (cboEmployerCategory.Text.Contains(":"))
                {
                    string[] strEmpCat = cboEmployerCategory.Text.Split(':');
                    objjsondetails.ITR.ITR1.PersonalInfo.EmployerCategory = Strings.Trim(strEmpCat[1]);
                }
                else if ("" == cboEmployerCategory.Text)
                {
                    objjsondetails.ITR.ITR1.PersonalInfo.EmployerCategory = "NA";
                }
                // TrimSpaces is also applied to the e-mail above. Both values go through the same
                // TPITRMod1 helper before being written.
                objjsondetails.ITR.ITR1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);


                //4. FilingStatus
                objjsondetails.ITR.ITR1.FilingStatus = new ITR1_25MainJson.ITRJson.FilingstatusJson();
                // The section number is the text before the first "-", so "17-Revised
                // Return-139(5)" gives 17. ToInteger throws when that part is not a number, and
                // the catch then ends the export.
                if ("" != cboReturnCode.Text)
                {
                    string[] strReturnSection = Strings.Split(cboReturnCode.Text, "-");
                    objjsondetails.ITR.ITR1.FilingStatus.ReturnFileSec = Conversions.ToInteger(strReturnSection[0]);
                }
                // The opt-out flag is "Y" only for the exact text "Yes". Blank or any other text
                // gives "N". IIf evaluates both branches, and here both are constants.
                objjsondetails.ITR.ITR1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf("Yes" == cboNewregmOUT.Text, "Y", "N"));
                // Same rule for the seventh proviso flag: exactly "Yes" gives "Y", anything else
                // "N".
                objjsondetails.ITR.ITR1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(cboSevenProvo.Text == "Yes", "Y", "N"));
                // All seventh-proviso details, including the clause iv rows, are written only when
                // that flag is "Yes". Otherwise those fields keep their defaults even if the boxes
                // hold values.
                if ("Yes" == cboSevenProvo.Text)
                {
                    if ("Yes" == cboTravelExpenses.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                        // The travel amount is written only under a "Yes" flag. With "N" the
                        // amount field is left at its default.
                        objjsondetails.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                    }

                    if ("Yes" == cboElectric.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                        // The electricity amount follows the same pattern: written only when its
                        // flag is "Yes".
                        objjsondetails.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                    }

                    if ("Yes" == cboclauseiv7provisio139i.Text)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "Y";
                    }
                    else
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "N";
                    }

                    // Rows 0 to NonEmptyRowCount−1 are read: column 0 holds the nature and column
                    // 1 the amount. The list is created only when the sheet has at least one
                    // filled row.
                    if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                    {
                        objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls = new List<ITR1_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                        // This loop and most loops below use the class-level field i, not a local
                        // counter.
                        for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            var clauseiv7provisio139iDtls = new ITR1_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                            clauseiv7provisio139iDtls.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                            clauseiv7provisio139iDtls.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                            objjsondetails.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iDtls);
                        }
                    }
                }
                // The acknowledgement and notice numbers are copied even when blank. The three
                // dates below are written only when IsDate accepts their text.
                objjsondetails.ITR.ITR1.FilingStatus.ReceiptNo = txtAcknowNo.Text;
                objjsondetails.ITR.ITR1.FilingStatus.NoticeNo = txtNoticeNumber.Text;

                if (Information.IsDate(txtRetDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");

                if (Information.IsDate(mskNoticeDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");

                // The due date is taken from the combo's text, so only text that IsDate can read
                // is written.
                if (Information.IsDate(cboITRDueDate.Text))
                    objjsondetails.ITR.ITR1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");

                // 5. ITR1_IncomeDeductions
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson();
                // Gross salary is rebuilt here from its three parts, not read from a total box.
                // The sum is rounded once: 600000 + 20000 + 5000 = 625000. Each part is also
                // written on its own below.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary = (long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Salary = (long)Math.Round(Conversion.Val(txtSal.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue = (long)Math.Round(Conversion.Val(txtSalPer.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary = (long)Math.Round(Conversion.Val(txtSalLieu.Text));

                // The 89A amount is always written. The country rows follow only when it is above
                // 0, and then every filled row of sprSal89A is listed, with column 0 as country
                // code and column 1 as amount.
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

                // The second 89A amount is written on its own. No rows are listed for it.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A = (long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text));

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10 = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon();
                // The total comes from txtSalAllow, which sprSalAllowance_Change fills with the
                // sum of column 2 of the same sheet.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long)Math.Round(Conversion.Val(txtSalAllow.Text));
                if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>();
                    for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var allwncUs10Details = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType();
                        // A nature starting with "Sec" (case-sensitive) is written as is. Anything
                        // else becomes "OTH" with column 1 as the free-text description. Column 2
                        // is the amount in both cases.
                        if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                        {
                            allwncUs10Details.SalNatureDesc = Conversions.ToString(sprSalAllowance_Sheet1.Cells[i, 0].Value);
                        }
                        else
                        {
                            allwncUs10Details.SalNatureDesc = "OTH";
                            allwncUs10Details.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                        }
                        allwncUs10Details.SalOthAmount = (long)Math.Round(Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(allwncUs10Details);
                    }
                }

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A = (long)Math.Round(Conversion.Val(txtIncreliefus89A.Text));
                // Net salary is read from the box that txtSal_TextChanged computes, not worked out
                // again here.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.NetSalary = (long)Math.Round(Conversion.Val(txtSalNet.Text));

                // DeductionUs16 is the sum of the three section 16 boxes, rounded once: 50000 + 0
                // + 2500 = 52500. Each part is also written on its own.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16 = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia = (long)Math.Round(Conversion.Val(txtSal16iaDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii = (long)Math.Round(Conversion.Val(txtSal16iiDed.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii = (long)Math.Round(Conversion.Val(txtSal16iiiDed.Text));
                // Salary income comes from the box that txtSalNet_TextChanged keeps as net salary
                // minus the three deductions.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal = (long)Math.Round(Conversion.Val(txtSalIncome.Text));

                // TypeOfHP is the first character of the combo text, or an empty string when
                // nothing is chosen.
                if ("" == cboHPType.Text)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }
                // The house property amounts are copied from the boxes that txtHPRent_TextChanged
                // and txtHPAnnu_TextChanged keep in step: rent, municipal tax, annual value, the
                // 30% deduction, interest, unrealised rent and the resulting income.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived = (long)Math.Round(Conversion.Val(txtHPRent.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth = (long)Math.Round(Conversion.Val(txtHPMuncipal.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue = (long)Math.Round(Conversion.Val(txtHPAnnu.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction = (long)Math.Round(Conversion.Val(txtHP30.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable = (long)Math.Round(Conversion.Val(txtHpInterest.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd = (long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP = (long)Math.Round(Conversion.Val(txtHouseIncome.Text));

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc = (long)Math.Round(Conversion.Val(txtOtherIncome.Text));

                // The other-sources block exists only when sprOS has filled rows. Column 0 holds
                // the nature code, column 1 a country or description, and column 2 the amount.
                if (sprOS_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson();
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>();

                    for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson();

                        // ConditionalCompareObjectEqual compares the raw cell value as text,
                        // case-sensitively because TextCompare is false. A "NOT89A" row also gets
                        // a one-item list holding its country and amount.
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89A = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson>();

                            var objNOT89A = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson();

                            // Country text such as "XX - Name" is cut at the first "-" and trimmed
                            // to "XX". Text without a dash is used whole.
                            if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                            {
                                objNOT89A.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                            }
                            else
                            {
                                objNOT89A.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                            }
                            objNOT89A.NOT89AAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.NOT89A.Add(objNOT89A);
                        }
                        else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                        {
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = Conversions.ToString(sprOS_Sheet1.Cells[i, 0].Value);
                        }
                        else
                        {
                            // An "OTH" row writes the fixed nature "OTH" and takes column 1 as the
                            // description of the income.
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcNatureDesc = "OTH";
                            objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                        }
                        // The amount from column 2 is written on every branch, so each row reports
                        // it once at this level.
                        objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc.OthSrcOthAmount = (long)Math.Round(Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value));

                        // The entry goes into the list before the date breakdowns below are
                        // attached to it.
                        objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(objjsonitr1IncomeDeductionsOthersincOthersincDtlsOthSrc);

                        // A "DIV" row takes its five date-range amounts from row 0 of
                        // sprOSAccruDtls, columns 1 to 5. The row index is fixed, so every DIV row
                        // gets the same figures.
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

                        // A "NOT89A" row takes its breakdown from row 1 of sprOSAccruDtls in the
                        // same way, columns 1 to 5.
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

                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDed57iia.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS = (long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));

                // Two gross totals are written: the plain one and the one including 112A, which
                // txtLTCG112A_TextChanged keeps as gross total plus the LTCG amount.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A = (long)Math.Round(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text));

                // The first pass reads column 1 into UsrDeductUndChapVIA, and the second pass
                // below reads column 2 into DeductUndChapVIA. Section names in column 0 must match
                // exactly, case included, and unmatched names are skipped. If a section appears on
                // two rows, the later row's amount is kept.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson();
                for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // Rows with a blank section name are skipped in both passes.
                    if ("" != sprDeduction_Sheet1.Cells[i, 0].Text)
                    {
                        if ("80C" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                        if ("80CCC" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            // PRANNum is taken from column 3 of any 80CCC or 80CCD row. When
                            // several such rows exist, the last one processed sets it.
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
                            // For 80DDB, column 3 goes through get80DDBUserTypeInt to become the
                            // user type, and column 4 is the disease name.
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

                        if ("80GG" == sprDeduction_Sheet1.Cells[i, 0].Text)
                        {
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                            // For 80GG, column 3 holds the Form 10BA acknowledgement number
                            // written next to the amount.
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

                        // An "80CCH" row fills AnyOthSec80CCH rather than a field named after the
                        // section.
                        if ("80CCH" == sprDeduction_Sheet1.Cells[i, 0].Text)
                            objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long)Math.Round(Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                    }
                }
                // The total comes from txtDeduction, which CallDeduction fills with the sum of
                // column 1.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtDeduction.Text));

                // Second pass over the same sheet, with the same section matching, but reading
                // column 2 for each amount.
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
                // The total comes from txtTotalDeduction, which CallDeduction fills with the sum
                // of column 2.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long)Math.Round(Conversion.Val(txtTotalDeduction.Text));
                // Total income is copied from the box that
                // txtGrossTotalIncomeinLTCG112a_TextChanged floors at 0 and rounds.
                objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome = (long)Math.Round(Conversion.Val(txtTotalIncome.Text));

                // Exempt income is written only when its sheet has rows. The total is then taken
                // from txtExemptOth, which sprExemptIncome_Change keeps as the sum of column 2.
                if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10 = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json();
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls = new List<ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>();
                    for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var exemptIncAgriOthUs10Details = new ITR1_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson();

                        // `|` evaluates both tests. A row is kept by name when its text starts
                        // with "Sec" or is exactly "Agriculture Income". Otherwise it becomes
                        // "OTH" with column 1 as the description.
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
                    objjsondetails.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total = (long)Math.Round(Conversion.Val(txtExemptOth.Text));
                }

                // The 112A block is written when either sale value or cost is above 0, so a zero
                // sale with a positive cost still creates it.
                if (Conversion.Val(txtCGSale.Text) > 0 | Conversion.Val(txtCGCost.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.LTCG112A = new ITR1_25MainJson.ITRJson.LTCG112AJSon();
                    objjsondetails.ITR.ITR1.LTCG112A.TotSaleCnsdrn = (long)Math.Round(Conversion.Val(txtCGSale.Text));
                    objjsondetails.ITR.ITR1.LTCG112A.TotCstAcqisn = (long)Math.Round(Conversion.Val(txtCGCost.Text));
                    objjsondetails.ITR.ITR1.LTCG112A.LongCap112A = (long)Math.Round(Conversion.Val(txtLTCG112A.Text));
                }

                // 6) ITR1_TaxComputation
                objjsondetails.ITR.ITR1.ITR1_TaxComputation = new ITR1_25MainJson.ITRJson.ITR1_TaxcomputationJSon();
                // The tax computation figures are copied from boxes filled elsewhere on the form.
                // Nothing is recomputed here.
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.Rebate87A = (long)Math.Round(Conversion.Val(txt87A.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate = (long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.EducationCess = (long)Math.Round(Conversion.Val(txtEducationCess.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability = (long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.Section89 = (long)Math.Round(Conversion.Val(txtRelief89.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability = (long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay = (long)Math.Round(Conversion.Val(txtTotIntrstPayable.Text));

                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay = new ITR1_25MainJson.ITRJson.ITR1_TaxcomputationJSon.IntrstpayJson();
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A = (long)Math.Round(Conversion.Val(txtInterest234A.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B = (long)Math.Round(Conversion.Val(txtInterest234B.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C = (long)Math.Round(Conversion.Val(txtInterest234C.Text));
                objjsondetails.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F = (long)Math.Round(Conversion.Val(txtInterest234F.Text));

                objjsondetails.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay = (long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text));

                objjsondetails.ITR.ITR1.TaxPaid = new ITR1_25MainJson.ITRJson.TaxpaidJSon();
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid = new ITR1_25MainJson.ITRJson.TaxpaidJSon.TaxespaidJson();
                // Advance tax, TDS, TCS and self-assessment tax are copied from their boxes.
                // txtTCSPaid is kept equal to the TCS sheet total by the TCS handlers.
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax = (long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TDS = (long)Math.Round(Conversion.Val(txtTDSPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TCS = (long)Math.Round(Conversion.Val(txtTCSPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax = (long)Math.Round(Conversion.Val(txtSATaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid = (long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text));
                objjsondetails.ITR.ITR1.TaxPaid.BalTaxPayable = (long)Math.Round(Conversion.Val(txtTaxPayable.Text));

                // The bank list is always created, even when sprSchBA has no filled rows, so the
                // file then carries an empty list.
                objjsondetails.ITR.ITR1.Refund = new ITR1_25MainJson.ITRJson.RefundJSon();
                objjsondetails.ITR.ITR1.Refund.RefundDue = (long)Math.Round(Conversion.Val(txtRefund.Text));
                objjsondetails.ITR.ITR1.Refund.BankAccountDtls = new ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson();
                objjsondetails.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>();
                for (int c = 0; c <= sprSchBA_Sheet1.NonEmptyRowCount - 1; c++)
                {
                    var objbankdtils = new ITR1_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson();
                    // The IFSC is upper-cased. Bank name and account number are copied as typed.
                    objbankdtils.IFSCCode = Strings.UCase(sprSchBA_Sheet1.Cells[c, 0].Text);
                    objbankdtils.BankName = sprSchBA_Sheet1.Cells[c, 1].Text;
                    objbankdtils.BankAccountNo = sprSchBA_Sheet1.Cells[c, 2].Text;
                    objbankdtils.AccountType = Conversions.ToString(sprSchBA_Sheet1.Cells[c, 3].Value);
                    // UseForRefund is the string "true" or "false", not a JSON boolean. Only the
                    // exact text "Yes" in column 4 gives "true".
                    objbankdtils.UseForRefund = Conversions.ToString(Interaction.IIf("Yes" == sprSchBA_Sheet1.Cells[c, 4].Text, "true", "false"));
                    objjsondetails.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails.Add(objbankdtils);
                }

                // The 80G schedule is written only when the total or eligible donation box is
                // above 0. Inside it, each of the four categories is added only when its sheet has
                // filled rows. All four sheets share one layout: 0 name, 1 address, 2 city, 3
                // state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other modes, 9 total, 10 eligible.
                if (Conversion.Val(txtTotalDonat80G.Text) > 0 | Conversion.Val(txtTotEligibleDonat80G.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80G = new ITR1_25MainJson.ITRJson.Schedule80gJSon();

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
                            // The PIN goes through Val, so a blank cell gives 0 rather than an
                            // error.
                            Don100PercentDoneeWithPan.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Value));
                            Don100PercentDoneeWithPan.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                            Don100PercentDoneeWithPan.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                            Don100PercentDoneeWithPan.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                            Don100PercentDoneeWithPan.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 10].Value));
                            objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Add(Don100PercentDoneeWithPan);
                        }
                        // The category totals come from the A boxes, not from a sum of the rows
                        // just listed.
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                        objjsondetails.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                    }

                    // Category B reads spr80GB, whose totals spr80GB_Change keeps in the B boxes.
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

                    // Category C reads spr80GC, with totals from the C boxes that spr80GC_Change
                    // fills.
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


                    // Category D reads spr80GD. Its cash total box is txtCashDonationd, which
                    // spr80GD_Change also writes.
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

                    // The four overall totals come from their own boxes and are written once for
                    // the whole schedule.
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonat80G.Text));
                    objjsondetails.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text));
                }

                // Schedule80GGA is always created, so its four totals are written even when
                // spr80GGA is empty.
                objjsondetails.ITR.ITR1.Schedule80GGA = new ITR1_25MainJson.ITRJson.Schedule80ggaJSon();

                if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR1_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>();

                    for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var DonationDtlsSciRsrchRuralDev = new ITR1_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson();

                        // Column 0 holds the clause and column 1 the donee name. Address, city and
                        // state follow in columns 2 to 4.
                        DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                        DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail = new ITR1_25MainJson.ITRJson.AddressdetailJson();
                        DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                        DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                        // The PIN is written only when column 5 holds more than spaces.
                        if ("" != Strings.Trim(spr80GGA_Sheet1.Cells[i, 5].Text))
                        {
                            DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text));
                        }
                        DonationDtlsSciRsrchRuralDev.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                        DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                        // The cash date comes from column 11, placed after the eligible amount in
                        // column 10, and is written only when IsDate accepts it.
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
                // These totals come from the boxes that spr80GGA_Change rebuilds from columns 7 to
                // 10.
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                objjsondetails.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));


                objjsondetails.ITR.ITR1.Schedule80D = new ITR1_25MainJson.ITRJson.Schedule80dJSon();

                objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();

                // The exact text "Yes" gives "Y", the exact text "No" gives "N", and any other
                // text, blank included, gives "S".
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
                // The parents flag uses the same rule, with "P" for any text other than "Yes" or
                // "No".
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

                // Each of the four insurance lists is written only when its premium box is above
                // 0. Rows come from the matching sheet (1a, 1b, 2a, 2b): column 0 insurer, 1
                // policy number, 2 amount. The list total is the premium box itself.
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR1_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamHIDtlsJson();
                    objjsondetails.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR1_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    // These four loops declare their own i, so they leave the shared field counter
                    // alone.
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
                // Schedule80DD holds one set of values, and each row writes over it, so after the
                // loop it carries the last filled row of spr80DD.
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

                // Schedule80U works the same way: each row overwrites the single object, leaving
                // the last filled row of spr80U.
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

                // 80GGC rows: column 0 date (written only when IsDate accepts it), 1 cash, 2 other
                // modes, 3 total, 4 eligible, 5 transaction reference, 6 IFSC.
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

                // The 80E list is written only when its total box is above 0. Columns: 0 lender
                // type, 1 bank, 2 account or reference, 3 loan date, 4 loan amount, 5 outstanding,
                // 6 interest. 80EE, 80EEA and 80EEB use the same layout.
                if (Conversion.Val(txtTot80E.Text) > 0)
                {
                    objjsondetails.ITR.ITR1.Schedule80E = new ITR1_25MainJson.ITRJson.Schedule80EJSon();
                    objjsondetails.ITR.ITR1.Schedule80E.Schedule80EDtls = new List<ITR1_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                    for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Int80EDtls = new ITR1_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                        Int80EDtls.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value).Trim();
                        Int80EDtls.BankOrInstnName = sprInt80E_Sheet1.Cells[i, 1].Text.Trim();
                        Int80EDtls.LoanAccNoOfBankOrInstnRefNo = sprInt80E_Sheet1.Cells[i, 2].Text.Trim();
                        // The loan date is written only when IsDate accepts the cell text, and it
                        // is trimmed before conversion.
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
                    // 80EEA also carries the property's stamp duty value, taken from its own box.
                    objjsondetails.ITR.ITR1.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                    objjsondetails.ITR.ITR1.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
                }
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
                        // 80EEB adds the vehicle registration number from column 7, copied
                        // untrimmed.
                        Int80EEBDtls.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                        objjsondetails.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.Add(Int80EEBDtls);
                    }
                    objjsondetails.ITR.ITR1.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
                }

                // 80C rows hold the amount in column 0 and the identification number in column 1.
                // The total comes from txtTot80C.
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

                // Section 24B rows use the same column layout as the 80E sheets.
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
                        // These three amounts use ToLong on the cell text instead of Val, so a
                        // blank or non-numeric cell throws and the catch ends the export with
                        // false.
                        objjsondetails24B.TotalLoanAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 4].Text);
                        objjsondetails24B.LoanOutstndngAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 5].Text);
                        objjsondetails24B.InterestUs24B = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 6].Text);
                        objjsondetails.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls.Add(objjsondetails24B);
                    }
                    objjsondetails.ITR.ITR1.ScheduleUs24B.TotalInterestUs24B = (long)Math.Round(Conversion.Val(txttotHPInt.Text));
                }

                // `&` evaluates both sides. The HRA schedule is written only when blnNewTaxRegime
                // is false and row 0, column 1 holds text.
                if (!blnNewTaxRegime & "" != sprHRACalculation_Sheet1.Cells[0, 1].Text)
                {
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A = new ITR1_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                    // Rows 1 to 8 of column 1 hold the remaining HRA values in a fixed order, one
                    // per field.
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.BasicSalary = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value));
                    objjsondetails.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value));
                }

                // TDS on salary rows: column 0 TAN, 1 employer name, 2 income chargeable, 3 tax
                // deducted. The total comes from txtTotTaxDeductedFrmSal.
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

                // TDS on other income rows: columns 0 TAN, 1 name, 2 amount, 3 year, 4 total TDS,
                // 5 amount claimed, 6 section. The total comes from txtTotAmtClaimed.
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
                        objTDSonotherinc.DeductedYr = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 3].Value);
                        objTDSonotherinc.TotTDSOnAmtPaid = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 4].Value));
                        objTDSonotherinc.ClaimOutOfTotTDSOnAmtPaid = (long)Math.Round(Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value));
                        objTDSonotherinc.TDSSection = Conversions.ToString(sprTDS16A_Sheet1.Cells[i, 6].Value);
                        objjsondetails.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Add(objTDSonotherinc);
                    }
                    objjsondetails.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals = (long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text));
                }

                if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls = new ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon();
                    // The 26QC total is written before its rows. It comes from txtTDS26QC, which
                    // sprTDS26QC_Change sums from column 6.
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details = (long)Math.Round(Conversion.Val(txtTDS26QC.Text));
                    objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details = new List<ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>();

                    for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var Tds3DetailsSchTDS3Dtls = new ITR1_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson();
                        Tds3DetailsSchTDS3Dtls.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                        Tds3DetailsSchTDS3Dtls.AadhaarofTenant = sprTDS26QC_Sheet1.Cells[i, 1].Text;
                        Tds3DetailsSchTDS3Dtls.NameOfTenant = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                        Tds3DetailsSchTDS3Dtls.GrsRcptToTaxDeduct = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 3].Value));
                        // The year passes through Val and back to text, so "2024" stays "2024" and
                        // a blank cell gives "0".
                        Tds3DetailsSchTDS3Dtls.DeductedYr = Conversions.ToString(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 4].Value));
                        Tds3DetailsSchTDS3Dtls.TDSDeducted = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 5].Value));
                        Tds3DetailsSchTDS3Dtls.TDSClaimed = (long)Math.Round(Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 6].Value));
                        Tds3DetailsSchTDS3Dtls.TDSSection = Conversions.ToString(sprTDS26QC_Sheet1.Cells[i, 7].Value);
                        objjsondetails.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Add(Tds3DetailsSchTDS3Dtls);
                    }

                }

                if (sprTCS_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.ScheduleTCS = new ITR1_25MainJson.ITRJson.ScheduletcsJSon();
                    // The TCS total comes from txtTotalTCS, which sprTCS_Change sums from column
                    // 5, the claimed amount written per row below.
                    objjsondetails.ITR.ITR1.ScheduleTCS.TotalSchTCS = (long)Math.Round(Conversion.Val(txtTotalTCS.Text));
                    objjsondetails.ITR.ITR1.ScheduleTCS.TCS = new List<ITR1_25MainJson.ITRJson.ScheduletcsJSon.TCSJson>();
                    for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTCSCol = new ITR1_25MainJson.ITRJson.ScheduletcsJSon.TCSJson();
                        objTCSCol.EmployerOrDeductorOrCollectDetl = new ITR1_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        objTCSCol.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                        objTCSCol.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                        objTCSCol.AmtTaxCollected = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 2].Value));
                        // The collection year passes through Val like the 26QC year, so a blank
                        // cell becomes "0".
                        objTCSCol.CollectedYr = Conversions.ToString(Conversion.Val(sprTCS_Sheet1.Cells[i, 3].Value));
                        objTCSCol.TotalTCS = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value));
                        objTCSCol.AmtTCSClaimedThisYear = (long)Math.Round(Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value));
                        objjsondetails.ITR.ITR1.ScheduleTCS.TCS.Add(objTCSCol);
                    }
                }

                if (sprTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    objjsondetails.ITR.ITR1.TaxPayments = new ITR1_25MainJson.ITRJson.TaxpaymentsJSon();
                    objjsondetails.ITR.ITR1.TaxPayments.TaxPayment = new List<ITR1_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>();
                    for (i = 0; i <= sprTxPayment_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var objTaxPay = new ITR1_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson();
                        // PaymentType is written only into saved copies. The exported return
                        // leaves it out.
                        if (blnSaveReturn)
                            objTaxPay.PaymentType = sprTxPayment_Sheet1.Cells[i, 0].Text;
                        // A blank BSR cell becomes "0", and any other text is kept as typed.
                        objTaxPay.BSRCode = Conversions.ToString(Interaction.IIf("" == sprTxPayment_Sheet1.Cells[i, 1].Text, 0, sprTxPayment_Sheet1.Cells[i, 1].Text));
                        if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                        {
                            objTaxPay.DateDep = Strings.Format(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                        }
                        // A blank challan number becomes 0. Non-numeric text makes ToLong throw,
                        // which ends the export through the catch.
                        objTaxPay.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf("" == sprTxPayment_Sheet1.Cells[i, 3].Text, 0, sprTxPayment_Sheet1.Cells[i, 3].Text));
                        objTaxPay.Amt = (long)Math.Round(Conversion.Val(sprTxPayment_Sheet1.Cells[i, 4].Value));
                        objjsondetails.ITR.ITR1.TaxPayments.TaxPayment.Add(objTaxPay);
                    }
                    // The payments total comes from txtTotAdvTxAmt, not from a sum of the rows
                    // listed here.
                    objjsondetails.ITR.ITR1.TaxPayments.TotalTaxPayments = (long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text));
                }

                objjsondetails.ITR.ITR1.Verification = new ITR1_25MainJson.ITRJson.VerificationJSon();
                objjsondetails.ITR.ITR1.Verification.Declaration = new ITR1_25MainJson.ITRJson.VerificationJSon.DeclarationJson();
                objjsondetails.ITR.ITR1.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
                objjsondetails.ITR.ITR1.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
                objjsondetails.ITR.ITR1.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
                // Capacity keeps the text before the first "-", so "A-Label" gives "A". Text
                // without a dash gives an empty string.
                if (cboCapacity.Text.Contains("-"))
                {
                    objjsondetails.ITR.ITR1.Verification.Capacity = cboCapacity.Text.Split('-')[0];
                }
                else
                {
                    objjsondetails.ITR.ITR1.Verification.Capacity = "";
                }
                objjsondetails.ITR.ITR1.Verification.Place = Strings.Trim(txtFormPlace.Text);

                // The preparer block is written only when the ID box is not empty. The ID is
                // trimmed but the name is copied as typed.
                if ("" != txtTRPIDNo.Text)
                {
                    objjsondetails.ITR.ITR1.TaxReturnPreparer = new ITR1_25MainJson.ITRJson.TaxreturnpreparerJSon();
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP = Strings.Trim(txtTRPIDNo.Text);
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.NameOfTRP = txtNameOfTRP.Text;
                    objjsondetails.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov = (long)Math.Round(Conversion.Val(txtTRPAmount.Text));
                }

                // SerializeObject is called with default settings, so the output is written
                // without indentation.
                string strJson = Newtonsoft.Json.JsonConvert.SerializeObject(objjsondetails);
                // WriteAllText creates the file or replaces one that is already there.
                System.IO.File.WriteAllText(streRF, strJson);
                // On the export path, ConvertJSONToString works on the file just written. The save
                // path returns true at once instead.
                if (!blnSaveReturn)
                {
                    TPITRMod1.ConvertJSONToString(streRF, 1);
                }
                else
                {
                    functionReturnValue = true;
                    return functionReturnValue;
                }
                // Reached only on the export path, since the save branch returns before it.
                objjsondetails = null;
            }
            catch (Exception excep)
            {
                // The catch logs and reports the error under the label below and falls through to
                // return false.
                ProjectData.SetProjectError(excep);
                string stForLog = "frmITR1 - GenerateJson()";
                ClsError.LogError(ref stForLog);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
            return functionReturnValue;
        }

        /// <summary>
        /// Lets the user pick a .json file and loads it into the form. Pressing Cancel returns
        /// before anything is cleared.
        /// </summary>
        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                var getJsonFileName = new OpenFileDialog
                {
                    DefaultExt = ".json",
                    Filter = "Json File (*.json)|*.json"
                };
                // Only Cancel stops the import. Any other result goes on with the chosen file
                // name.
                if (getJsonFileName.ShowDialog() == DialogResult.Cancel)
                    return;
                // The form is cleared before import, so no earlier values mix with the imported
                // file.
                ClearForm();
                // The label is set after ImportJSon returns, so it shows "Form Json File" only
                // when the import did not throw.
                ImportJSon(getJsonFileName.FileName);
                this.lblFillFrom.Text = "Form Json File";
                this.lblFillFrom.ForeColor = Color.Blue;
                // The save button is shown only after an import completes without an exception.
                this.btnSaveToComputation.Visible = true;
            }
            catch (Exception ex)
            {
                // Errors are logged and reported here and not rethrown, so a failed import leaves
                // the form in whatever state it reached.
                ProjectData.SetProjectError(ex);
                var rError = ex;
                string argstrMsg = "frmITR1 - PicImportJson_Click()";
                ClsError.LogError(ref argstrMsg);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Plain backing fields for the form's controls. Each holds null until a control is
        /// assigned to it.
        /// </summary>
        private GroupBox _GroupBox1;

        private TabControl _ITRTab;

        private Label _Label10;

        private Label _Label100;

        private Label _Label101;

        private Label _Label102;

        private Label _Label103;

        private Label _Label104;

        private Label _Label105;

        private Label _Label106;

        private Label _Label107;

        private Label _Label108;

        private Label _Label109;

        private Label _Label11;

        private Label _Label110;

        private Label _Label111;

        private Label _Label112;

        private Label _Label113;

        private Label _Label114;

        private Label _Label115;

        private Label _Label116;

        private Label _Label117;

        private Label _Label118;

        private Label _Label119;

        private Label _Label12;

        private Label _Label120;

        private Label _Label121;

        private Label _Label122;

        private Label _Label123;

        private Label _Label125;

        private Label _Label13;

        private Label _Label14;

        private Label _Label15;

        private Label _Label158;

        private Label _Label16;

        private Label _Label17;

        private Label _Label172;

        private Label _Label18;

        private Label _Label19;

        private Label _Label2;

        private Label _Label20;

        private Label _Label21;

        private Label _Label22;

        private Label _Label23;

        private Label _Label24;

        private Label _Label25;

        private Label _Label26;

        private Label _Label27;

        private Label _Label279;

        private Label _Label28;

        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private Label _Label283;

        private Label _Label284;

        private Label _Label285;

        private Label _Label286;

        private Label _Label287;

        private Label _Label289;

        private Label _Label29;

        private Label _Label3;

        private Label _Label30;

        private Label _Label31;

        private Label _Label32;

        private Label _Label33;

        private Label _Label34;

        private Label _Label35;

        private Label _Label36;

        private Label _Label37;

        private Label _Label38;

        private Label _Label39;

        private Label _Label4;

        private Label _Label40;

        private Label _Label41;

        private Label _Label42;

        private Label _Label43;

        private Label _Label44;

        private Label _Label45;

        private Label _Label46;

        private Label _Label47;

        private Label _Label48;

        private Label _Label49;

        private Label _Label5;

        private Label _Label50;

        private Label _Label51;

        private Label _Label52;

        private Label _Label53;

        private Label _Label54;

        private Label _Label55;

        private Label _Label56;

        private Label _Label57;

        private Label _Label58;

        private Label _Label6;

        private Label _Label60;

        private Label _Label63;

        private Label _Label64;

        private Label _Label65;

        private Label _Label66;

        private Label _Label67;

        private Label _Label68;

        private Label _Label69;

        private Label _Label7;

        private Label _Label70;

        private Label _Label71;

        private Label _Label72;

        private Label _Label73;

        private Label _Label74;

        private Label _Label75;

        private Label _Label76;

        private Label _Label77;

        private Label _Label78;

        private Label _Label79;

        private Label _Label8;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private Label _Label88;

        private Label _Label89;

        private Label _Label9;

        private Label _Label90;

        private Label _Label91;

        private Label _Label92;

        private Label _Label94;

        private Label _Label95;

        private Label _Label96;

        private Label _Label97;

        private Label _Label98;

        private LinkLabel _LinkLabel1;

        private Panel _Panel1;

        private Panel _Panel2;

        private Panel _Panel4;

        private PictureBox _PicFillFrmComputation;

        private PictureBox _PicGenerateJson;

        private PictureBox _PicImportJson;

        private PictureBox _PicNonEReturnAckno;

        private PictureBox _PicPreview;

        private PictureBox _PicPrint;

        private PictureBox _PicSave;

        private PictureBox _PicUploadReturn;

        private PictureBox _PicValidateData;

        private TabPage _TabPage1;

        private TabPage _TabPage2;

        private TabPage _TabPage3;

        private TabPage _TabPage4;

        private TabPage _TabPage5;

        private TabPage _TabPage6;

        private TabPage _TabPage7;

        private TabPage _TabPage8;

        private TabPage _TabPage9;

        private ToolTip _ToolTip1;

        private Button _btnNext;

        private Button _btnPrev;

        private Button _btnSaveToComputation;

        private ComboBox _cboCapacity;

        private ComboBox _cboElectric;

        private ComboBox _cboEmployerCategory;

        private ComboBox _cboHPType;

        private ComboBox _cboParentsSeniorCitizenFlag;

        private ComboBox _cboReturnCode;

        private ComboBox _cboReturnType;

        private ComboBox _cboSeniorCitizenFlag;

        private ComboBox _cboSevenProvo;

        private ComboBox _cboState;

        private ComboBox _cboTravelExpenses;

        private CheckBox _chkERI;

        private Label _lblAdhar;

        private Label _lblDITLogin;

        private Label _lblFillFrom;

        private Label _lblHeader;

        private ToolStripMenuItem _mnuDeleteRow;

        private ToolStripMenuItem _mnuInsertRow;

        private ContextMenuStrip _mnuOption;

        private ToolStripMenuItem _mnuPreview;

        private ToolStripMenuItem _mnuPrint;

        private MaskedTextBox _mskDOB;

        private MaskedTextBox _mskFormDate;

        private MaskedTextBox _mskNoticeDate;

        private PictureBox _picValidateJson;

        /// <summary>
        /// Each spreadsheet control has a separate SheetView field for its first sheet. The code
        /// reads and writes cells through the sheet, not the control.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GA;

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGA;

        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduction;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private FpSpread _sprExemptIncome;

        private SheetView _sprExemptIncome_Sheet1;

        private FpSpread _sprOS;

        private SheetView _sprOS_Sheet1;

        private FpSpread _sprPreviewTDS;

        private SheetView _sprPreviewTDS_Sheet1;

        private FpSpread _sprSalAllowance;

        private SheetView _sprSalAllowance_Sheet1;

        private FpSpread _sprSchBA;

        private SheetView _sprSchBA_Sheet1;

        private FpSpread _sprTCS;

        private SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        private FarPoint.Win.Spread.FpSpread _sprTDS16AB;

        private FarPoint.Win.Spread.SheetView _sprTDS16AB_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS16ggg;

        private FpSpread _sprTDS26QC;

        private SheetView _sprTDS26QC_Sheet1;

        private FpSpread _sprValidation;

        private SheetView _sprValidation_Sheet1;

        private TextBox _txt80GGACash;

        private TextBox _txt80GGADonation;

        private TextBox _txt80GGAEligibleDon;

        private TextBox _txt80GGAOthMode;

        private TextBox _txt87A;

        private TextBox _txtAadharId;

        private TextBox _txtAadharNo;

        private TextBox _txtAcknowNo;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private TextBox _txtBalanceTaxPayable;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private TextBox _txtCity;

        private TextBox _txtDed57iia;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private TextBox _txtELgAmtDonationC;

        private TextBox _txtELgAmtDonationD;

        private TextBox _txtEducationCess;

        private TextBox _txtElectric;

        private TextBox _txtEligibleAmountOfDedn;

        private TextBox _txtEmail;

        private TextBox _txtExemptOth;

        private TextBox _txtFatherName;

        private TextBox _txtFirstName;

        private TextBox _txtFormPlace;

        private TextBox _txtFullName;

        private TextBox _txtGrossTotalIncome;

        private TextBox _txtHP30;

        private TextBox _txtHPAnnu;

        private TextBox _txtHPMuncipal;

        private TextBox _txtHPRent;

        private TextBox _txtHPUnrealiseRent;

        private TextBox _txtHealthInsPremSlfFam;

        private TextBox _txtHlthInsPremParents;

        private TextBox _txtHlthInsPremParentsSrCtzn;

        private TextBox _txtHlthInsPremSlfFamSrCtzn;

        private TextBox _txtHouseIncome;

        private TextBox _txtHpInterest;

        private TextBox _txtIntemediaryName;

        private TextBox _txtInterest234A;

        private TextBox _txtInterest234B;

        private TextBox _txtInterest234C;

        private TextBox _txtInterest234F;

        private TextBox _txtIntermediaryCity;

        private TextBox _txtLastName;

        private TextBox _txtMedicalExpParentsSrCtzn;

        private TextBox _txtMedicalExpSlfFamSrCtzn;

        private TextBox _txtMiddleName;

        private TextBox _txtMobileNo1;

        private TextBox _txtNameOfTRP;

        private TextBox _txtNoticeNumber;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private TextBox _txtOtherIncome;

        private MaskedTextBox _txtPAN;

        private TextBox _txtPIN;

        private TextBox _txtParentsSeniorCitizen;

        private TextBox _txtPrevHlthChckUpParents;

        private TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private TextBox _txtPrevHlthChckUpSlfFam;

        private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        private TextBox _txtRefund;

        private TextBox _txtRelief89;

        private MaskedTextBox _txtRetDate;

        private TextBox _txtSATaxPaid;

        private TextBox _txtSal;

        private TextBox _txtSal16iaDed;

        private TextBox _txtSal16iiDed;

        private TextBox _txtSal16iiiDed;

        private TextBox _txtSalAllow;

        private TextBox _txtSalIncome;

        private TextBox _txtSalLieu;

        private TextBox _txtSalNet;

        private TextBox _txtSalPer;

        private TextBox _txtSelfAndFamily;

        private TextBox _txtSelfAndFamilySeniorCitizen;

        private TextBox _txtTCSPaid;

        private TextBox _txtTDS26QC;

        private TextBox _txtTDSPaid;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTaxPayable;

        private TextBox _txtTaxPayableAfterRebate;

        private TextBox _txtTaxPayableIncome;

        private TextBox _txtTaxPlusSCEduCess;

        private TextBox _txtTotAdvTxAmt;

        private TextBox _txtTotAmtClaimed;

        private TextBox _txtTotEligibleDonat80G;

        private TextBox _txtTotIntrstPayable;

        private TextBox _txtTotTaxDctdOthThanSal;

        private TextBox _txtTotTaxDeductedFrmSal;

        private TextBox _txtTotTxplsIntrst;

        private TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDonat80G;

        private TextBox _txtTotalIncome;

        private TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalTCS;

        private TextBox _txtTotalTaxPaid;

        private TextBox _txtTravelExpenses;

        private MaskedTextBox _txtVerificationPAN;


        /// <summary>
        /// Each of these properties returns or stores its backing field. The setter is marked
        /// Synchronized, so it holds a lock on the form instance while storing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80CDetails_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80CDetails_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1a_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1a_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1b_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1b_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2a_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2a_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2b_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2b_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprHPInterest_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprHPInterest_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprHRACalculation_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprHRACalculation_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEA_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEA_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEB_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEB_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EE_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EE_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80E_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80E_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80EEAStampValue
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txt80EEAStampValue;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80EEAStampValue = value;
            }
        }
		/// <summary>
		/// Same pattern without the debugger attributes. No event is wired, so editing the cost
		/// recomputes nothing through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCGCost {
			get { return _txtCGCost; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtCGCost = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCGSale {
			get { return _txtCGSale; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtCGSale = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncomeinLTCG112a
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtGrossTotalIncomeinLTCG112a;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The setter moves the TextChanged handler from the old control to the new one. It
                // unhooks the previous box when there was one and hooks the new box when it is not
                // null, so the handler never stays on a replaced control.
                System.EventHandler obj0 = this.txtGrossTotalIncomeinLTCG112a_TextChanged;
                System.Windows.Forms.TextBox temp0 = this._txtGrossTotalIncomeinLTCG112a;
                if ((temp0 != null))
                {
                    temp0.TextChanged -= obj0;
                }
                this._txtGrossTotalIncomeinLTCG112a = value;
                temp0 = this._txtGrossTotalIncomeinLTCG112a;
                if ((temp0 != null))
                {
                    temp0.TextChanged += obj0;
                }
            }
        }
		internal virtual System.Windows.Forms.TextBox txtLTCG112A {
			get { return _txtLTCG112A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// Two handlers are wired, txtSalIncome_TextChanged and then
				// txtLTCG112A_TextChanged, and on a text change they run in that order.
				EventHandler eventHandler = this.txtSalIncome_TextChanged;
				EventHandler eventHandler1 = this.txtLTCG112A_TextChanged;
				TextBox textBoxLocal = _txtLTCG112A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
					textBoxLocal.TextChanged -= eventHandler1;
				}
				_txtLTCG112A = value;
				textBoxLocal = _txtLTCG112A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
					textBoxLocal.TextChanged += eventHandler1;
				}
			}
		}
        internal virtual System.Windows.Forms.TextBox txtTot80C
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80C;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80C = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80E
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80E;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80E = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EE;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EE = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EEA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEA = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EEB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEB = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txttotHPInt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txttotHPInt;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txttotHPInt = value;
            }
        }

        /// <summary>
        /// Backing fields for the properties above. Each stays null until its property setter runs.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80CDetails_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1a_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1b_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2a_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2b_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprHRACalculation_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EEA_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EEB_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80E_Sheet1;

        private System.Windows.Forms.TextBox _txt80EEAStampValue;

        private System.Windows.Forms.TextBox _txtCGCost;

        private System.Windows.Forms.TextBox _txtCGSale;

        private System.Windows.Forms.TextBox _txtGrossTotalIncomeinLTCG112a;

        private System.Windows.Forms.TextBox _txtLTCG112A;

        private System.Windows.Forms.TextBox _txtTot80C;

        private System.Windows.Forms.TextBox _txtTot80E;

        private System.Windows.Forms.TextBox _txtTot80EE;

        private System.Windows.Forms.TextBox _txtTot80EEA;

        private System.Windows.Forms.TextBox _txtTot80EEB;

        private System.Windows.Forms.TextBox _txttotHPInt;


        /// <summary>
        /// Total income is gross total income including 112A minus total deductions, floored at 0.
        /// For example 400000 − 550000 = −150000 shows "0". A positive result goes through
        /// TPITRMod1.RoundNumberToNearest10 and then Math.Round.
        /// </summary>
        private void txtGrossTotalIncomeinLTCG112a_TextChanged(object sender, EventArgs e)
        {
            // The difference is written to the box first and read back with Val before the final
            // value is written, so the box changes twice on each call.
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) - Conversion.Val(txtTotalDeduction.Text));
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            }
        }

        private void txtLTCG112A_TextChanged(object sender, System.EventArgs e)
        {
            // Gross including 112A = gross total + LTCG, for example 500000 + 120000 = 620000.
            // Writing the box raises txtGrossTotalIncomeinLTCG112a_TextChanged through the wiring
            // in its setter, which then recomputes total income.
            txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
        }


        /// <summary>
        /// Runs WordPopulation and then sets the cursor back to the default. Errors are logged and
        /// reported, not rethrown.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            // Any earlier project error is cleared first, so the handler starts with no error
            // recorded.
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Saves the return as a JSON file in the shared ITR folder and, when enabled, copies it to
        /// the database.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                // Set first, so that GenerateJson returns true, keeps PaymentType and skips the
                // export hand-off.
                blnSaveReturn = true;
                string strPath;
                // With no shared folder path set, a message is shown and nothing is saved.
                if ( Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                // The suffix follows the return type: "R" Revised, "I" Rectification, "D"
                // Defective, none otherwise. With DBPath "C:\Shared", assessee 12 and year
                // "2025-26", a revised return goes to "C:\Shared\ITR\ITR-4S 12 2025-26R".
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D");
                }

                else
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY);
                }
                // The ITR folder is created when it does not exist, so the write below has a
                // folder to go into.
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                // Any earlier file with this name is deleted first, so after a failed write no
                // older copy is left.
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                // A false result calls TPITRMod1.ShowErrorMessage. The database and label steps
                // below run in either case.
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // When blnSaveinDB is set, the same file is also passed to
                // clsSaveXMLtoDB.savefilestoDB with the tag "ITR4".
                if (TPITRMod1.blnSaveinDB)
                {
                    var objsavedb = new clsSaveXMLtoDB();
                    objsavedb.savefilestoDB("ITR4", strPath);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;
                // Cleared so that the next GenerateJson call, such as an export, takes the export
                // path.
                blnSaveReturn = false;
            }
            catch (Exception exc)
            {
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string strFunctionName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strFunctionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Rebuilds the four return file paths and then loads or fills the form to match the chosen
        /// return type.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // These names match the ones PicSave_Click writes, so a return saved under a type is
            // found again when that type is picked.
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            // The acknowledgement number and date are restored from the stored strings on every
            // change of type.
            txtAcknowNo.Text = strAckNo;
            txtRetDate.Text = strAckDate;

            // The whole lookup is skipped while blnLoadFormITR is true. Only the paths and
            // acknowledgement boxes are refreshed then.
            if (blnLoadFormITR == false)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns the file name when the file exists and an empty
                    // string when it does not, so a non-empty result means a saved copy is
                    // present.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportJSon(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR."+ "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        // Filling from computation clears the form first and then runs the fill
                        // button's handler, passing null for sender and arguments.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    // The return code is set after loading, so a code read from the file or
                    // computation is replaced for Revised returns.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Rectification shows an explanatory message and moves focus to the last name
                    // box. It sets no return code.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportJSon(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                        return;
                    }
                    if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                        return;
                    }

                    lblFillFrom.Text = "Fill from Original Data";
                    lblFillFrom.ForeColor = Color.Blue;
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportJSon(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR."+ "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    // Defective returns get their fixed return code in the same way after loading.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    return;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    // Any other type loads the original saved file when present. Otherwise the
                    // label only marks the form as filled from computation.
                    ImportJSon(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                    return;
                }

                lblFillFrom.Text = "Fill from Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
        }

        /// <summary>
        /// Starts JSON validation through JsonValidationSW with the arguments "4" and an empty
        /// string.
        /// </summary>
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            JsonValidationSW JsonValidation = new JsonValidationSW();
            JsonValidation.ITRSelection("4","");
        }


        /// <summary>
        /// Column 1 sums to the claimed deduction and column 2 to the total deduction. Both are
        /// reset first, and both stay 0 when the sheet is empty.
        /// </summary>
        private void CallDeduction()
        {
            // Both totals are built in the text boxes themselves: each row parses the current text
            // with Val, adds its cell and writes the result back.
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);
            {
                var withBlock = sprDeduction_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 1].Value)));
                    txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
                }
            }
        }

        /// <summary>
        /// Opens a fixed web address with Process.Start, which hands it to the system's default
        /// handler.
        /// </summary>
        private void Label92_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2025-05/CBDT_e-Filing_ITR%201_Validation%20Rules_AY%202025-26_V0.1.pdf#");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // Shows the acknowledgement preview through AcknowledgementPreview.
            AcknowledgementPreview();
        }

		private bool blnFormLoad;

		/// <summary>
		/// While true, cboReturnType_SelectedIndexChanged only refreshes paths and acknowledgement
		/// boxes and neither loads nor fills data.
		/// </summary>
		private bool blnLoadFormITR;

		/// <summary>
		/// When true, GenerateJson leaves out the HRA schedule.
		/// </summary>
		private bool blnNewTaxRegime;

		private bool blnNonAck;

		/// <summary>
		/// Private state for this form instance. It is not shared between open copies of the form.
		/// </summary>
		private bool blnSaveReturn;

        /// <summary>
        /// Moves one tab forward, doing nothing on the last tab. The upper bound is TabCount - 1
        /// because indexes are zero-based.
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {
            if (ITRTab.SelectedIndex < checked(ITRTab.TabCount - 1))
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex + 1));
            }
        }

        /// <summary>
        /// Moves one tab back, doing nothing on the first tab.
        /// </summary>
        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (ITRTab.SelectedIndex > 0)
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex - 1));
            }
        }

        /// <summary>
        /// In import mode it saves without asking and shows no success message. Otherwise it asks
        /// first, because saving replaces the incomes and tax details already in the computation.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR == true)
            {
                var objSave = new clsSaveData();
                objSave.SaveToDataBase("1");
                return;
            }

            if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                var objSave = new clsSaveData();
                objSave.SaveToDataBase("1");
                Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
            }
        }

		/// <summary>
		/// BackgroundWorker work runs off the UI thread. Controls on this form may only be touched
		/// from its ProgressChanged or RunWorkerCompleted handlers, or through Invoke.
		/// </summary>
		private BackgroundWorker bw;

        /// <summary>
        /// Runs on a thread-pool thread, away from the UI thread.
        /// </summary>
        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            // The login object gets the assessee number, year, PAN, stored e-filing password and
            // TPITRMod1.strITRFile, plus fixed strings for browser, ITR form and task.
            // DIT_Upload_Return then runs on the worker thread.
            var objlogin = new ElvaTec.clsLogin()
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-1",
                strTask = "Upload"
            };
            objlogin.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

    /// <summary>
    /// Keeps the two regime combos opposite. If setting Text changes the other box's selection, its
    /// handler writes back the value already shown here, so the exchange stops after one round:
    /// "Yes" here gives "No" there, which leaves "Yes" here.
    /// </summary>
    private void cboNewTaxRegime_SelectedIndexChanged(object sender, EventArgs e)
    {
        if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", TextCompare: false) == 0)
        {
            cboNewregmOUT.Text = "No";
        }
        else
        {
            cboNewregmOUT.Text = "Yes";
        }
    }

    /// <summary>
    /// The mirror of cboNewTaxRegime_SelectedIndexChanged. Exactly "Yes" gives "No" in the other
    /// box, and any other text, blank included, gives "Yes".
    /// </summary>
    private void cboNewregmOUT_SelectedIndexChanged(object sender, EventArgs e)
    {
        if (Operators.CompareString(cboNewregmOUT.Text, "Yes", TextCompare: false) == 0)
        {
            cboNewTaxRegime.Text = "No";
        }
        else
        {
            cboNewTaxRegime.Text = "Yes";
        }
    }

		private DataTable dtAssesseeInfo;

		/// <summary>
		/// Both tables are plain fields, so they stay null until some method assigns them. Check
		/// for null before reading rows.
		/// </summary>
		private DataTable dtTaxDetails;

		/// <summary>
		/// Public strings that other forms can read or set directly. This type does nothing to
		/// guard their values.
		/// </summary>
		public string filePath;

		/// <summary>
		/// Counters kept at class level rather than as locals. Every method that uses i or j shares
		/// and overwrites the same value, so a nested or reentrant loop must not rely on them
		/// keeping their value.
		/// </summary>
		private int i;

		/// <summary>
		/// A short, so it holds values from -32768 to 32767 only. Assigning an int outside that
		/// range needs an explicit cast, which wraps silently when it runs unchecked.
		/// </summary>
		private short intM;

		private int j;

        /// <summary>
        /// Fills the shared default instance of frmWebBrowser, so values from an earlier click are
        /// overwritten. BringToFront raises the window when it is already open.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            {
                var withBlock = My.MyProject.Forms.frmWebBrowser;
                withBlock.lblDOB.Text = mskDOB.Text;
                // The browser form's ITR label gets the text "1".
                withBlock.lblITR.Text = Conversions.ToString(1);
                withBlock.lblPWD.Text = strefilingPwd;
                withBlock.lblUseID.Text = txtPAN.Text;
                // Trim removes the outer spaces left by an empty first or last name. A missing
                // middle name still leaves two spaces inside.
                withBlock.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
                withBlock.Show();
                withBlock.BringToFront();
            }
        }

        private void mnuPreview_MouseDown(object sender, MouseEventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds all four totals from scratch on every change, so edits and deletions are both
        /// reflected. Column 7 is cash, 8 other modes, 9 the row total and 10 the eligible amount.
        /// An empty sheet gives loopTo = -1, so the loop is skipped and every total stays 0.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The totals are reset before summing. Each step adds onto the box's current text, so
            // without the reset old totals would be added again.
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GB_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    // AddObject adds the raw cell value to the running number. The result depends
                    // on what the cell holds, unlike the Val-based sums used for the other sheets.
                    txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Keeps the row total in step while typing. Column 9 = Val(col 7) + Val(col 8), for
        /// example 500 cash + 1500 other = 2000. Blank cells count as 0.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GB_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
        }

        /// <summary>
        /// Stores this sheet in the shared TPITRMod1.activeSpread, replacing whichever sheet was
        /// stored before. The other MouseDown handlers do the same for their sheets.
        /// </summary>
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        /// <summary>
        /// Same totalling as the 80GB sheet, with the same column layout.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GC_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Same row total as spr80GB_EditChange: column 9 becomes Val(column 7) + Val(column 8) on
        /// the edited row.
        /// </summary>
        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GC_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        /// <summary>
        /// Same totalling as the 80GB sheet, with the same column layout.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GD_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Same row total for category D: column 9 = cash + other modes on the edited row, with
        /// blanks as 0.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GD_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        /// <summary>
        /// Pressing Enter or Tab past the end adds one row at the bottom of the sheet.
        /// </summary>
        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Same column layout as the 80G sheets: 7 cash, 8 other modes, 9 total and 10 eligible.
        /// </summary>
        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GGA_Sheet1;
                // Val on each cell makes blank or text cells add 0. The checked short cast throws
                // OverflowException once the filled-row count passes 32768.
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                {
                    txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 7].Value)));
                    txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 8].Value)));
                    txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 9].Value)));
                    txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 10].Value)));
                }
            }
        }

        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Column 9 = Val(column 7) + Val(column 8) on the edited row, for example 1000 cash +
            // 4000 other = 5000.
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }
        /// <summary>
        /// Pressing Enter or Tab past the last cell adds a row at the end, so the sheet grows as
        /// the user types.
        /// </summary>
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExemptIncome_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Sums column 2 into the other exempt income box, reset to 0 first so rows that were
        /// removed drop out.
        /// </summary>
        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptOth.Text = Conversions.ToString(0);
            {
                var withBlock = sprExemptIncome_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
            }
        }

        /// <summary>
        /// Enlarges the sheet on focus. sprExemptIncome_Leave shrinks it again.
        /// </summary>
        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }

        private void sprExemptIncome_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprExemptIncome);
        }
        private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprExemptIncome;
        }

        /// <summary>
        /// Grows the other-sources sheet by one row at the end when the user advances past its last
        /// cell.
        /// </summary>
        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprOS_Sheet1.RowCount = checked(this.sprOS_Sheet1.RowCount + 1);
        }
        /// <summary>
        /// Other income = sum of column 2 − the 57(iia) deduction, for example 30000 + 12000 − 5000
        /// = 37000. txtDed57iia_TextChanged sums the same column and also subtracts
        /// txtIncreliefus89AOS.
        /// </summary>
        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOtherIncome.Text = Conversions.ToString(0);
            double s = 0d;
            // The sum is kept in a local double and written once after the loop. An empty sheet
            // gives loopTo −1, so s stays 0.
            for (short i = 0, loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                s = s + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
            txtOtherIncome.Text = Conversions.ToString(s - Conversion.Val(txtDed57iia.Text));
        }

        /// <summary>
        /// When a row's nature becomes "NOT89A", the cell type of that row is reset through
        /// Set80ComboCellTypeText with the text "89A".
        /// </summary>
        private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
            {
                string strComboCellText = "89A";
                var sprCombo80 = sprOS_Sheet1;
                // The row index is cast to short in a checked context, so rows past 32767 throw.
                // The sheet goes in by ref and is assigned back through the sprOS_Sheet1 property.
                TPITRMod1.Set80ComboCellTypeText(strComboCellText, checked((short)e.Row), ref sprCombo80);
                sprOS_Sheet1 = sprCombo80;
            }
        }

        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        private void sprOS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS;
        }

        /// <summary>
        /// Adds one row at the end of the 89A salary sheet when the user advances past its last
        /// cell.
        /// </summary>
        private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSal89A_Sheet1.RowCount = checked(this.sprSal89A_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// The 89A salary total is rebuilt from column 1, reset to 0 first. GenerateJson lists the
        /// same sheet's rows only when this total is above 0.
        /// </summary>
        private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalNotified89A.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = (short)(sprSal89A_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
        }

        /// <summary>
        /// Records the 89A sheet as the active spread. This handler takes plain EventArgs rather
        /// than MouseEventArgs.
        /// </summary>
        private void sprSal89A_MouseDown(object sender, System.EventArgs e)
        {
            TPITRMod1.activeSpread = sprSal89A;
        }

        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSalAllowance_Sheet1.RowCount = checked(this.sprSalAllowance_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// The allowance total is rebuilt from column 2 of every filled row, starting from 0, so
        /// removed rows drop out.
        /// </summary>
        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalAllow.Text = Conversions.ToString(0);
            {
                var withBlock = sprSalAllowance_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
            }
        }

        /// <summary>
        /// The sheet is enlarged while it has focus and shrunk again on Leave, so the two calls
        /// must stay paired.
        /// </summary>
        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalAllowance;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The new row goes right after the last filled row rather than at the very end of
                // the sheet.
                sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
            }
        }
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = Conversions.ToString(0);
            {
                var withBlock = sprTCS_Sheet1;
                // The counter is a short, and the checked cast throws OverflowException once the
                // filled-row count goes past 32768. Column 5 holds the TCS amount.
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 5].Value)));
            }

            // TCS paid is set to the new total, read through Val so a blank total becomes "0".
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDS16A_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }
        /// <summary>
        /// Inserts the new row right after the last filled row rather than at the very end of the
        /// sheet.
        /// </summary>
        private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }
        /// <summary>
        /// The 26QC total is the sum of column 6, the amount GenerateJson writes as TDSClaimed for
        /// each row.
        /// </summary>
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0);
            {
                var withBlock = sprTDS26QC_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 6].Value)));
            }

            // Total TDS is the sum of three amounts: TDS on salary, TDS on other income and the
            // 26QC total. Example: 10000 + 2500 + 500 = 13000.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QC;
        }
        private void sprTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTxPayment;
        }

        private void sprclauseiv7provisio139iType_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
        }

		/// <summary>
		/// The acknowledgement date and number are copied into their boxes on every return-type
		/// change.
		/// </summary>
		private string strAckDate;

		private string strAckNo;

		private string strVerDate;

		/// <summary>
		/// Public return file paths, rebuilt by cboReturnType_SelectedIndexChanged each time the
		/// type changes.
		/// </summary>
		public string streReturnFile;

		public string streReturnFileDefective;

		public string streReturnFileIntimation;

		public string streReturnFileRevised;

		private string textpattern;

        /// <summary>
        /// Other income = sum of column 2 − 57(iia) − 89A relief on other sources, for example
        /// 30000 + 12000 − 5000 − 2000 = 35000.
        /// </summary>
        private void txtDed57iia_TextChanged(object sender, System.EventArgs e)
        {
            double s = 0d;
            for (short i = 0, loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                s = s + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
            txtOtherIncome.Text = Conversions.ToString(s - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        private void txtHPAnnu_TextChanged(object sender, EventArgs e)
        {
            // The 30% allowance is rounded with Math.Round, which rounds halves to even. Example:
            // 12345 × 0.3 = 3703.5, which becomes 3704.
            txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3d));
            // House income = annual value − 30% − interest + unrealised rent received.
            txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
        }
        /// <summary>
        /// Annual value = rent − municipal tax. Writing it triggers the 30% step below.
        /// </summary>
        private void txtHPRent_TextChanged(object sender, EventArgs e)
        {
            // For example 240000 rent − 12000 municipal tax = 228000 annual value, which
            // txtHPAnnu_TextChanged then turns into the 30% deduction and house income.
            txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
        }

        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            // The 16(ia) deduction is capped at net salary. Example: net 40000 with 16(ia) at
            // 50000 sets 16(ia) to 40000.
            if (Conversion.Val(txtSalNet.Text) < Conversion.Val(txtSal16iaDed.Text))
            {
                txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text));
            }

            // Salary income = net salary minus the three section 16 deductions. Each deduction
            // counts 0 when blank.
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
        }
        /// <summary>
        /// Net salary = salary + perquisites + profits in lieu + both 89A amounts − exempt
        /// allowances − 89A relief. Example: 600000 + 20000 − 50000 = 570000. Writing the result
        /// raises txtSalNet_TextChanged.
        /// </summary>
        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }
        /// <summary>
        /// Keeps TCS paid equal to the TCS total whenever that box changes, with blank text written
        /// as "0".
        /// </summary>
        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }


		/// <summary>
		/// Holds the e-filing password that bwDitLogin_DoWork passes to the login object and that
		/// lblDITLogin_Click shows on the browser form.
		/// </summary>
		private string strefilingPwd;
    }
}
