/*
 * Checks the ITR-4 return entered on this form in one pass. The checks cover personal and filing
 * details, tax-regime answers, deduction schedules, income heads, presumptive business figures,
 * tax payments, TDS/TCS and donation tables. Each recorded failure goes into the next row of the
 * validation sheet through WriteErrorFile. The row gets a small integer Tag and the name of the
 * control or sheet involved, and the shared counter i then moves on. A few local doubles carry
 * totals from one table to a later check, such as interest from Other Sources to the 80TTA and
 * 80TTB rules. At the end, the sheet's non-empty row count and the intButton argument decide which
 * follow-up runs: a validation message, an error notice on a tab, or the JSON validator and
 * acknowledgement steps.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using OpenQA.Selenium;
using OpenQA.Selenium.Firefox;
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_24 : Form
    {

        /// <summary>
        /// Runs every check and never stops at the first failure, so one call can report many
        /// problems at once. Callers pass intButton 0 to validate only, or 1 once a JSON file has
        /// been written to filePath. With intButton 0 and errors present, or any value other than 0
        /// and 1, none of the closing branches runs and the validation sheet alone shows the
        /// result.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            // Reused by every check for the text handed to WriteErrorFile; it only ever holds the
            // latest message.
            string strMessage;
            int i;
            // Starts true and is cleared only at the end, from the validation sheet's non-empty
            // row count; none of the individual checks touch it.
            bool blnNoError = true;
            // Clears the cells an earlier run left in the validation sheet before its size is
            // reset, so messages from a previous validation do not mix with this run's.
            sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, false);
            // The sheet is sized to 50 rows and two columns; every message row uses the Tag of
            // both columns, so the two columns must exist before any check writes.
            sprValidation_Sheet1.RowCount = 50;
            sprValidation_Sheet1.ColumnCount = 2;
            // i is the next free row in the validation sheet. Each failing check sets both Tags of
            // row i, calls WriteErrorFile(i, message) and then increments i, so messages appear in
            // the order the checks run. For example, three failures fill rows 0, 1 and 2 and leave
            // i at 3.
            i = 0;
            // Only warns with a message box when AssDirector holds anything other than exactly
            // "No"; it writes no row, so it does not affect the final outcome. A blank value also
            // differs from "No" and triggers the warning. Row 0 is read directly, so
            // dtAssesseeInfo must hold at least one row.
            if (Operators.CompareString(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
            {
                MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.");
            }
            // Flags a contradictory pair of answers: new regime "Yes" together with an opt-out
            // answer beginning with "Yes". The non-short-circuit & evaluates both sides, which has
            // no effect here because neither side changes anything.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & cboOutNewTax.Text.StartsWith("Yes"))
            {
                strMessage = "PERSONAL INFORMATION : If Selected opted New Tax regime 'YES' then select Opted out New Tax Regime 'No' ";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The three salary fields are summed with Conversion.Val, which yields 0 for blank or
            // non-numeric text. The check therefore fires only when some salary field holds a
            // positive number; for example 0 + 12000 + 0 = 12000 with category NA adds a row.
            if (Operators.CompareString(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0)
            {
                strMessage = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // dblValue3 and dblValue4 start at 0 because the Other Sources loop below adds into
            // them. dblValue1 and dblValue2 are assigned before their first use further down.
            double dblValue1;
            double dblValue2;
            double dblValue3 = 0;
            double dblValue4 = 0;
            short sb;
            // These flags record whether the Nature of Business table holds a row with section
            // code 44AD, 44ADA or 44AE. They are set in that table's loop and read by the three
            // income-against-code checks right after it.
            bool blnOficialSite = false;
            bool blnProSite = false;
            bool blnPresumptivefourfour = false;
            int k, l;
            // Walks rows 0 to NonEmptyRowCount - 1; with an empty sheet k is -1 and the body never
            // runs. Messages show l + 1, so users see 1-based row numbers: row index 0 is reported
            // as row no.1.
            for (k = (spr80GGC_Sheet1.NonEmptyRowCount - 1), l = 0; l <= k; l = (l + 1))
            {
                // The three column checks are independent, so a row lacking the date, the
                // reference and the IFSC code produces three separate messages.
                if (Operators.CompareString(spr80GGC_Sheet1.Cells[l, 0].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString((l + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GGC";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(spr80GGC_Sheet1.Cells[l, 5].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString((l + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GGC";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(spr80GGC_Sheet1.Cells[l, 6].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString((l + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GGC";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            int m, n;
            // The 80DD table gets the same per-row pattern: required columns must be non-blank,
            // and optional identifiers are length-checked only when filled.
            for (m = (spr80DD_Sheet1.NonEmptyRowCount - 1), n = 0; n <= m; n = (n + 1))
            {
                if (Operators.CompareString(spr80DD_Sheet1.Cells[n, 0].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(spr80DD_Sheet1.Cells[n, 2].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // The dependent's PAN is required and must be exactly 10 characters; blank text
                // has length 0 and fails either way, and a 9-character PAN is reported.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[n, 3].Text, "", false) == 0 | Strings.Len(spr80DD_Sheet1.Cells[n, 3].Text) != 10)
                {
                    strMessage = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // The Aadhaar column is optional: an empty cell passes, but any filled value must
                // be exactly 12 characters, so 11 digits is reported while blank is not.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[n, 4].Text, "", false) != 0 & Strings.Len(spr80DD_Sheet1.Cells[n, 4].Text) != 12)
                {
                    strMessage = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // IsDate returns false for blank text, so the date is in effect required for every
                // 80DD row.
                if (!Information.IsDate(spr80DD_Sheet1.Cells[n, 5].Text))
                {
                    strMessage = "Schedule 80DD:Please enter the Date at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // The acknowledgement number is optional; once filled it must be exactly 15
                // characters, so 14 or 16 characters add a row.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[n, 6].Text, "", false) != 0 & Strings.Len(spr80DD_Sheet1.Cells[n, 6].Text) != 15)
                {
                    strMessage = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString((n + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80DD";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            int o, p;
            // The 80U table gets the same treatment with fewer columns. Nature of disability is
            // required and the date is required through IsDate; the acknowledgement is optional
            // but must be 15 characters when present.
            for (o = (spr80U_Sheet1.NonEmptyRowCount - 1), p = 0; p <= o; p = (p + 1))
            {
                if (Operators.CompareString(spr80U_Sheet1.Cells[p, 0].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString((p + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80U";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (!Information.IsDate(spr80U_Sheet1.Cells[p, 2].Text))
                {
                    strMessage = "Schedule 80U:Please enter the Date at row no." + Conversions.ToString((p + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80U";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(spr80U_Sheet1.Cells[p, 3].Text, "", false) != 0 & Strings.Len(spr80U_Sheet1.Cells[p, 3].Text) != 15)
                {
                    strMessage = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString((p + 1)).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr80U";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // The limit is strict: a cash donation total of exactly 2000 passes, while 2000.01
            // adds a row.
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000d)
            {
                strMessage = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                sprValidation_Sheet1.Cells[i, 1].Tag = "spr80U";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The whole tax-regime block is skipped for any status starting with "Firm". For other
            // statuses each of its seven checks runs independently, so one entry can raise several
            // of them.
            if (!cboStatus.Text.StartsWith("Firm"))
            {
                // A return code beginning "12" combined with regime answer exactly "No" is
                // reported. A blank regime answer does not match "No" and is left to the blank
                // check further on.
                if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
                {
                    strMessage = "PERSONAL INFORMATION : Old Tax Regime not applicable if Return filing after due date.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Both answers exactly "No" adds a row asking for the 10IEA details; the row is
                // tagged with the opt-out combo rather than the regime combo.
                if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0 & Operators.CompareString(cboOutNewTax.Text, "No", false) == 0)
                {
                    strMessage = "PERSONAL INFORMATION : If opted old tax regime then fill form 10IEA details in ITR.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // With a blank regime answer, every "Yes" and "No" comparison in this block is
                // false, so this is the only regime row such a blank produces.
                if (Operators.CompareString(cboNewTaxRegime.Text, "", false) == 0)
                {
                    strMessage = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // A blank opt-out answer is reported on its own, whatever the regime answer is.
                if (Operators.CompareString(cboOutNewTax.Text, "", false) == 0)
                {
                    strMessage = "PERSONAL INFORMATION : Have you exercised the option u/s 115BAC(6) of Opting out of new tax regime? (default is 'No')?";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }

                // blnNewTaxRegime is a form field set outside this method. These two checks make
                // the combo agree with it in both directions: "Yes" with false adds a row, and so
                // does "No" with true.
                if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & blnNewTaxRegime == false)
                {
                    strMessage = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0 & blnNewTaxRegime)
                {
                    strMessage = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }

                if (cboOutNewTax.Text.Contains("Yes") == true && Operators.CompareString(Strings.Trim(txtForm10IEAAckNo.Text), "", false) == 0 | Information.IsDate(mskForm10IEADate.Text) == false)
                {
                    strMessage = "PERSONAL INFORMATION : If opted old tax regime then please furnish date of filing and Acknowledgement number of form 10-IEA. ";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "mskForm10IEADate";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }

            }

            // Zero business income adds a row even when every other value is consistent.
            // Conversion.Val turns blank text into 0, so a blank field is reported too.
            if (Conversion.Val(txtBusinessIncome.Text) == 0)
            {
                strMessage = "Income and Deduction  -- You are Showing Business Income Zero in this return.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtBusinessIncome";
                // This is the only check here that also colours its message row red.
                sprValidation_Sheet1.Rows[i].BackColor = Color.Red;
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Any capacity without a hyphen is rejected, and blank text has none. Only entries in
            // the coded form used elsewhere in this method, such as "K-Karta", pass.
            if (Operators.CompareString(cboCapacity.Text, "", false) == 0 | cboCapacity.Text.Contains("-") == false)
            {
                strMessage = "Verfication: Please select Capacity in Verification.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboCapacity";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // For status exactly "HUF" the capacity must be exactly "K-Karta"; for every other
            // status this check never fires.
            if (Operators.CompareString(cboCapacity.Text, "K-Karta", false) != 0 & Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                strMessage = "Verfication: Please select Capacity as 'K-Karta' in Verification.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboCapacity";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Limits apply to the raw text length: a 26-character first name is reported and 25
            // passes. Middle name gets the same limit below.
            if (txtFirstName.Text.Length > 25)
            {
                strMessage = "PartA Personal Information -  First name upto 25 character only.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtLastName";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (txtMiddleName.Text.Length > 25)
            {
                strMessage = "PartA Personal Information -  Middle name upto 25 character only.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtLastName";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Last name is required and capped at 75 characters, whereas first and middle names
            // may be blank.
            if (Operators.CompareString(txtLastName.Text, "", false) == 0 | txtLastName.Text.Length > 75)
            {
                strMessage = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtLastName";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Only emptiness is tested for the assessee PAN in this method.
            if (Operators.CompareString(txtPAN.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtPAN";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress1.Text, "", false) == 0 | txtAddress1.Text.Length > 50)
            {
                strMessage = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress1";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress4.Text, "", false) == 0 | txtAddress4.Text.Length > 50)
            {
                strMessage = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress4";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtCity.Text, "", false) == 0 | txtCity.Text.Length > 50)
            {
                strMessage = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtCity";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress1.Text, "", false) != 0 && BriteRex.API21.Shared.IsValidText(txtAddress1.Text) == false)
            {
                strMessage = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress1";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress2.Text, "", false) != 0 && BriteRex.API21.Shared.IsValidText(txtAddress2.Text) == false)
            {
                strMessage = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress2";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress3.Text, "", false) != 0 && BriteRex.API21.Shared.IsValidText(txtAddress3.Text) == false)
            {
                strMessage = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress3";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtAddress4.Text, "", false) != 0 && BriteRex.API21.Shared.IsValidText(txtAddress4.Text) == false)
            {
                strMessage = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAddress4";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // State, country, PIN, mobile and email are presence checks only; any non-empty text
            // passes.
            if (Operators.CompareString(cboState.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboState";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(cboCountry.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  Country should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboCountry";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtPIN.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtPIN";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtMobileNo1.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtMobileNo1";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtEmail.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtEmail";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The acknowledgement number may be blank here, and only lengths above 15 are
            // reported. The revised-return block further down requires it to be non-blank.
            if (Strings.Len(txtAcknowNo.Text) > 15)
            {
                strMessage = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character";
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtAcknowNo";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // UCase makes the country test case-insensitive, so "india" counts as India. For any
            // other country, a blank one included, the zip code must be exactly 8 characters.
            if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Strings.Len(txtZipCode.Text) != 8)
            {
                strMessage = "Part A Personal Information  --  Enter 8 digit zip code .";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtZipCode";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // IsDate false covers any masked text that cannot be read as a date, empty text
            // included.
            if (Information.IsDate(mskDOB.Text) == false)
            {
                strMessage = "PartA Personal Information  --  Date of Birth should not be valid date";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "mskDOB";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Representative details are checked only when the flag is exactly "Yes"; for any
            // other answer none of the four checks run.
            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                if (Operators.CompareString(txtReprName.Text, "", false) == 0)
                {
                    strMessage = "FILING STATUS : Name of representative should not be blank";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtReprName";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(txtReprAddress.Text, "", false) == 0)
                {
                    strMessage = "FILING STATUS : Address of representative should not be blank";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtReprAddress";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(cboRepCapacity.Text, "", false) == 0)
                {
                    strMessage = "FILING STATUS : Capacity of representative should not be blank";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtReprAddress";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // The representative PAN is optional: blank passes, and a non-blank value must
                // satisfy TPITRMod1.ValidatePAN. The & evaluates ValidatePAN even for blank text,
                // so that helper receives empty input too.
                if (!TPITRMod1.ValidatePAN(mskReprPAN.Text) & Operators.CompareString(mskReprPAN.Text, "", false) != 0)
                {
                    strMessage = "FILING STATUS : Please Check the PAN of Representative";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "mskReprPAN";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // Employer category is required; the next check then rejects professional tax under
            // the NA category.
            if (Operators.CompareString(cboEmployerCategory.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Pairs with the earlier salary-under-NA check: any positive professional tax with
            // category "Not Applicable : NA" adds a row.
            if (Operators.CompareString(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal16iiiDed.Text) > 0)
            {
                strMessage = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Presence check on the seventh-proviso answer; any selection passes and only blank is
            // reported.
            if (Operators.CompareString(cboSevenProvo.Text, "", false) == 0)
            {
                strMessage = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboSevenProvo";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // All four checks in this block run only when the electricity answer is exactly "Yes";
            // otherwise the deposit and travel answers are not examined at all.
            if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
            {
                if (Operators.CompareString(cboDiposited1Crore.Text, "", false) == 0 | Operators.CompareString(cboTravelExpenses.Text, "", false) == 0 | Operators.CompareString(cboElectric.Text, "", false) == 0)
                {
                    strMessage = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboElectric";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // A "Yes" answer for deposits needs an amount of at least 10,000,000: 9,999,999 is
                // reported and 10,000,000 passes. A blank amount reads as 0 and is reported.
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 & Conversion.Val(txtDiposited1Crore.Text) < 10000000)
                {
                    strMessage = "General Info - deposited amount exceeding Rs. 1 crore.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboElectric";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Travel uses the same pattern with 200,000: a "Yes" with travel expenses of
                // 150,000 adds a row.
                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0 & Conversion.Val(txtTravelExpenses.Text) < 200000)
                {
                    strMessage = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // The electricity amount must reach 100,000 once the answer is "Yes", so 99,999
                // adds a row.
                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0 & Conversion.Val(txtElectric.Text) < 100000)
                {
                    strMessage = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtElectric";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // The status checks above (Firm, HUF) treat a blank status as neither; the blank case
            // itself is reported here.
            if (Operators.CompareString(cboStatus.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Personal Information  --  Status should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboStatus";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // A revised return under this exact code needs two things. The original
            // acknowledgement number is trimmed, so spaces alone count as blank, and the original
            // filing date must parse.
            if (Operators.CompareString(cboReturnCode.Text, "17-Revised Return-139(5)", false) == 0)
            {
                if (Operators.CompareString(Strings.Trim(txtAcknowNo.Text), "", false) == 0)
                {
                    strMessage = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Information.IsDate(txtRetDate.Text) == false)
                {
                    strMessage = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtRetDate";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // Return section and return type are presence checks only.
            if (Operators.CompareString(cboReturnCode.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboReturnCode";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(cboReturnType.Text, string.Empty, false) == 0)
            {
                strMessage = "PartA Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboReturnType";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & Operators.CompareString(cboReturnCode.Text, "17-Revised 139(5)", false) == 0)
            {
                strMessage = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[i, 0].Tag = 0;
                sprValidation_Sheet1.Cells[i, 1].Tag = "cboReturnType";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // sn and sb are shorts and the conversions are checked, so a row count above 32,768
            // would throw OverflowException instead of wrapping. With an empty 44AE sheet sn is -1
            // and the loop is skipped.
            short sn;
            for (sn = checked((short)(spr44AE_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn; sb = checked((short)(sb + 1)))
            {
                // The registration number is required and capped at 10 characters; a blank cell
                // fails the first side of the |.
                if (Operators.CompareString(spr44AE_Sheet1.Cells[sb, 0].Text, "", false) == 0 | spr44AE_Sheet1.Cells[sb, 0].Text.Length > 10)
                {
                    strMessage = "Schedule BP : Enter Vehicle Registration No. upto 10 Character.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr44AE";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Each vehicle row needs the owned/leased/hired type in column 1.
                if (Operators.CompareString(spr44AE_Sheet1.Cells[sb, 1].Text, "", false) == 0)
                {
                    strMessage = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr44AE";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Only rows whose column 2 value exceeds 12 are tested; their column 4 income must
                // reach column 2 × column 3 × 1000. Example: 15 and 10 give 150,000, so 120,000 in
                // column 4 adds a row and 150,000 passes. A column 2 value of exactly 12 is never
                // tested.
                if (Conversion.Val(spr44AE_Sheet1.Cells[sb, 2].Value) > 12d & Conversion.Val(spr44AE_Sheet1.Cells[sb, 4].Value) < Conversion.Val((Conversion.Val(spr44AE_Sheet1.Cells[sb, 2].Value) * Conversion.Val(spr44AE_Sheet1.Cells[sb, 3].Value)) * 1000d))
                {
                    strMessage = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "spr44AE";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // Uses the non-empty row count minus one: 11 rows give 10 and pass, while 12 rows give
            // 11 and add a row.
            if (checked(spr44AE_Sheet1.NonEmptyRowCount - 1) > 10)
            {
                strMessage = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "spr44AE";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Resets the two deduction totals and reuses sn, now as the counter of 80TTA/80TTB
            // rows accepted in the deduction loop below.
            dblValue1 = 0;
            dblValue2 = 0;
            sn = 0;
            short sn0;
            // Collects interest for the deduction rules. dblValue4 gets savings-account interest
            // only, and dblValue3 gets savings plus deposit interest. Example: 8,000 savings and
            // 30,000 deposit interest leave dblValue4 = 8,000 and dblValue3 = 38,000.
            for (sn0 = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn0; sb = checked((short)(sb + 1)))
            {
                if (Operators.CompareString(sprOS_Sheet1.Cells[sb, 0].Text, "Interest from Saving Account", false) == 0)
                {
                    dblValue4 = dblValue4 + Conversion.Val(sprOS_Sheet1.Cells[sb, 2].Value);
                    dblValue3 = dblValue3 + Conversion.Val(sprOS_Sheet1.Cells[sb, 2].Value);
                }
                else if (Operators.CompareString(sprOS_Sheet1.Cells[sb, 0].Text, "Interest from Deposit(Bank/Post Office/Cooperative Society)", false) == 0)
                {
                    // Deposit interest counts toward the 80TTB limit (dblValue3) but not toward
                    // the 80TTA test (dblValue4).
                    dblValue3 = dblValue3 + Conversion.Val(sprOS_Sheet1.Cells[sb, 2].Value);
                }
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[sb, 0].Value, "DIV", false)) && Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value) != Conversion.Val(sprOS_Sheet1.Cells[sb, 2].Value))
                {
                    // Reached only for rows whose column 0 value is "DIV" and whose amount differs
                    // from the sum of row 0, columns 1 to 5, of the accrual sheet. The comparison
                    // is exact on doubles: 10,000 against four quarters of 2,500 passes, but any
                    // fractional difference is reported.
                    strMessage = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprOS";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            int q, r;
            // Checks each Chapter VIA row. The 80G test is its own if, and everything after it
            // forms one else-if chain, so for a non-80G row at most one later branch runs.
            for (q = (sprDeduction_Sheet1.NonEmptyRowCount - 1), r = 0; r <= q; r = (r + 1))
            {
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "", false) == 0)
                {
                    // A blank section is reported, and the row then continues through the branches
                    // below like any other row.
                    strMessage = "Chapter VIA Deduction : Select Section code in row no. " + (r + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80D", false) == 0)
                {
                    // The 80D claim in column 2 may not exceed txtEligibleAmountOfDedn; equal
                    // amounts pass.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strMessage = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }

                    if (Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > 0 && Operators.CompareString(cboSeniorCitizenFlag.Text, "", false) == 0 | Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "", false) == 0)
                    {
                        strMessage = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "cboParentsSeniorCitizenFlag";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80G", false) == 0)
                {
                    // The 80G row amount must equal the eligible total from the 80G schedule
                    // exactly. The comparison is made between the cell's object value and a
                    // double.
                    if (!Operators.ConditionalCompareObjectEqual(sprDeduction_Sheet1.Cells[r, 2].Value, Conversion.Val(txtTotEligibleDonat80G.Text), false))
                    {
                        strMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
                else if (Operators.CompareString(cboReturnCode.Text, "12-After due date-139(4)", false) == 0)
                {
                    // When the return code is exactly the after-due-date code, every non-80G row
                    // goes to TPITRMod1.BeforeDueDateSction. The 80TTA, 80TTB and 80CCD branches
                    // below are then not reached for that row, whatever the helper returns.
                    if (TPITRMod1.BeforeDueDateSction(sprDeduction_Sheet1.Cells[r, 0].Text))
                    {
                        strMessage = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80TTA", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > 0 & dblValue4 == 0)
                {
                    // Reached for an 80TTA claim above 0 when no savings-account interest was
                    // found in Other Sources, that is, when dblValue4 is 0.
                    strMessage = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80TTB", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > dblValue3)
                {
                    // An 80TTB claim above the combined savings and deposit interest is reported.
                    // With dblValue3 = 38,000, a claim of 40,000 adds a row and 38,000 does not.
                    strMessage = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80CCDEmployeeOrSE", false) == 0 & Conversion.Val(txtSal.Text) * 0.1d + 10d < Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value))
                {
                    // The cap is 10% of salary plus a tolerance of 10: with salary 500,000 the
                    // limit is 50,010, so a claim of 50,011 is reported.
                    if (Conversion.Val(txtSal.Text) * 0.1d + 10d < Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value))
                    {
                        strMessage = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80CCDEmployer", false) == 0)
                {
                    // Central and State Government categories get a 14% cap and every other
                    // category 10%, each with the same tolerance of 10. With salary 600,000 the
                    // limit is 84,010 for government employers and 60,010 otherwise.
                    if (Operators.CompareString(cboEmployerCategory.Text, "State Government : SGOV", false) == 0 | Operators.CompareString(cboEmployerCategory.Text, "Central Government : CGOV", false) == 0)
                    {
                        if (Conversion.Val(txtSal.Text) * 0.14d + 10d < Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value))
                        {
                            strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                            sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                            WriteErrorFile(i, strMessage);
                            i = (i + 1);
                        }
                    }
                    else if (Conversion.Val(txtSal.Text) * 0.1d + 10d < Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value))
                    {
                        // This is the 10% branch for non-government categories; a blank category
                        // also lands here.
                        strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80TTA", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > 0)
                {
                    // An 80TTA claim reaches this counter only when dblValue4 is non-zero, because
                    // the earlier branch takes the zero-interest case.
                    sn = (short)(sn + 1);
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[r, 0].Text, "80TTB", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value) > 0)
                {
                    // An 80TTB claim reaches this counter only when it does not exceed dblValue3,
                    // because larger claims took the earlier branch.
                    sn = (short)(sn + 1);
                }
                dblValue1 = dblValue1 + Conversion.Val(sprDeduction_Sheet1.Cells[r, 1].Value);
                dblValue2 = dblValue2 + Conversion.Val(sprDeduction_Sheet1.Cells[r, 2].Value);
            }
            // Two or more accepted 80TTA/80TTB rows trigger this message. Example: one 80TTA row
            // of 10,000 with savings interest present and one 80TTB row of 20,000 within the
            // interest total make sn = 2.
            if (sn >= 2)
            {
                strMessage = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident).";
                sprValidation_Sheet1.Cells[i, 0].Tag = 2;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprDeduction";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // An empty bank table gives a single message. Otherwise each row is checked on its
            // own, and one incomplete row can yield several messages.
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                strMessage = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            else
            {
                dblValue4 = 0;
                for (sn = checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn; sb = checked((short)(sb + 1)))
                {
                    // Strings.Mid is 1-based, so this reads the fifth character and reports
                    // anything other than "0". Mid on blank text returns an empty string, so a
                    // blank code is reported here and again by the next check.
                    if (Operators.CompareString(Strings.Mid(sprSchBA_Sheet1.Cells[sb, 0].Text, 5, 1), "0", false) != 0)
                    {
                        strMessage = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " + (sb + 1).ToString();
                        sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[sb, 0].Text, "", false) == 0)
                    {
                        strMessage = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + (sb + 1).ToString();
                        sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[sb, 1].Text, "", false) == 0)
                    {
                        strMessage = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " + (sb + 1).ToString();
                        sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    // The account number must be non-blank and numeric by Versioned.IsNumeric;
                    // text containing letters is reported.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[sb, 2].Text, "", false) == 0 | !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[sb, 2].Text))
                    {
                        strMessage = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " + (sb + 1).ToString();
                        sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    // The account type in column 3 is required for every bank row.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[sb, 3].Text, "", false) == 0)
                    {
                        strMessage = "Please Provide Select Type of account in Bank Detail Row No. " + (sb + 1).ToString();
                        sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprSchBA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }
            }
            dblValue4 = 0;
            // dblValue4 was reset just above, so when no 89A relief is claimed it stays 0 and the
            // quarterly check after this block is skipped.
            if (Conversion.Val(txtIncreliefus89AOS.Text) > 0)
            {
                for (int i1 = 0, loopTo5 = sprOS_Sheet1.NonEmptyRowCount; i1 <= loopTo5; i1 = (i1 + 1))
                {
                    if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i1, 0].Value, "NOT89A", false)))
                    {
                        // Sums column 2 of rows whose column 0 value is "NOT89A". That total caps
                        // the relief and feeds the quarterly check below.
                        dblValue4 = dblValue4 + Conversion.Val(sprOS_Sheet1.Cells[i1, 2].Value);
                    }
                }

                // Relief larger than the NOT89A total is reported; equal amounts pass.
                if (dblValue4 < Conversion.Val(txtIncreliefus89AOS.Text))
                {
                    strMessage = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "txtIncreliefus89AOS";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // The quarterly breakup in row 1 of the accrual sheet must equal the NOT89A total less
            // the relief. Example: a 100,000 total and 20,000 relief need the five columns to add
            // up to exactly 80,000.
            if (dblValue4 > 0 && Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value) != dblValue4 - Conversion.Val(txtIncreliefus89AOS.Text))
            {
                strMessage = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprOS";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // This is the salary-side counterpart: relief above the notified-country salary amount
            // adds a row, and blank fields read as 0.
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                strMessage = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            short sn1;
            int i2;
            // Each allowance row needs only its description in column 0; its amounts are not
            // examined here.
            for (sn1 = checked((short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn1; sb = checked((short)(sb + 1)))
            {
                if (Operators.CompareString(sprSalAllowance_Sheet1.Cells[sb, 0].Text, "", false) == 0)
                {
                    strMessage = "Salary Detail: Select item from list in salary allowances in row no. " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // These are strict upper limits: a 50,000 standard deduction passes and 50,001 is
            // reported. The next two checks use 5,000 the same way.
            if (Conversion.Val(txtSal16iaDed.Text) > 50000d)
            {
                strMessage = "Salary Detail: Standard deduction upto 50 thousand only.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Conversion.Val(txtSal16iiDed.Text) > 5000d)
            {
                strMessage = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Conversion.Val(txtSal16iiiDed.Text) > 5000d)
            {
                strMessage = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Any status other than exactly "Individual", blank included, with a positive
            // family-pension deduction adds a row.
            if (Conversion.Val(txtDed57iia.Text) > 0 & Operators.CompareString(cboStatus.Text, "Individual", false) != 0)
            {
                strMessage = "Other Sources Detail: Family pension allowed in case of Individual.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtDed57iia";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // sn is reused again as the loop bound; its 80TTA/80TTB count was already consumed by
            // the check after the deduction loop.
            for (sn = checked((short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn; sb = checked((short)(sb + 1)))
            {
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[sb, 0].Text, "", false) == 0)
                {
                    strMessage = "Other Exemption  --  Select Nature of Income in Row No." + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Agricultural rows are matched on the cell value "AGRI", and only amounts above
                // 5001 are reported: 5,001 passes and 5,002 adds a row.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[sb, 0].Value, "AGRI", false), Conversion.Val(sprExemptIncome_Sheet1.Cells[sb, 2].Value) > 5001d)))
                {
                    strMessage = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Choosing "Any Other" as the nature of income requires a description in column 1
                // of the same row.
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[sb, 0].Text, "Any Other", false) == 0 & Operators.CompareString(sprExemptIncome_Sheet1.Cells[sb, 1].Text, "", false) == 0)
                {
                    strMessage = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            // Equality is exact: advance tax of 30,000 plus SA tax of 10,000 must show 40,000 in
            // the total.
            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                strMessage = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[i, 0].Tag = 3;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The TDS total must equal salary TDS plus other TDS claimed plus 26QC TDS exactly;
            // blank fields count as 0.
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strMessage = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB";
                sprValidation_Sheet1.Cells[i, 0].Tag = 3;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTDSPaid";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The TCS total must match the schedule TCS total exactly.
            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                strMessage = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS";
                sprValidation_Sheet1.Cells[i, 0].Tag = 3;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTCSPaid";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Verification name, father's name, place and PAN are presence checks; any non-empty
            // text passes.
            if (Operators.CompareString(txtFullName.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtFullName";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtFatherName.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtFatherName";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtFormPlace.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtFormPlace";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Operators.CompareString(txtVerificationPAN.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[i, 0].Tag = 4;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }

            short sn2;
            // Each GST row needs a non-zero turnover (blank reads as 0) and a GST number of at
            // least 10 characters.
            for (sn2 = checked((short)(sprGST_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn2; sb = checked((short)(sb + 1)))
            {
                if (Conversion.Val(sprGST_Sheet1.Cells[sb, 1].Value) == 0)
                {
                    strMessage = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprGST";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Strings.Len(sprGST_Sheet1.Cells[sb, 0].Text) < 10)
                {
                    strMessage = "GST Details - Enter valid GST no in row No. " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprGST";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
            }
            short sn3;
            for (sn3 = checked((short)(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1)), sb = 0; sb <= sn3; sb = checked((short)(sb + 1)))
            {
                // A code of two characters or fewer is treated as not selected, so a blank cell
                // and a stray short entry are reported alike.
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[sb, 0].Text) <= 2)
                {
                    strMessage = "Select Nature of Business Code in row No. " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[sb, 1].Text, "", false) == 0)
                {
                    strMessage = "Name of Business in row no " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[sb, 3].Text, "", false) == 0)
                {
                    strMessage = "Nature of Business Code is select section code in row no " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[sb, 2].Text) > 75)
                {
                    strMessage = "Enter Description upto 75 Character in Nature of Business row no " + (sb + 1).ToString();
                    sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                // Section codes are compared exactly, so each row sets at most one flag. Any
                // single row with a code is enough to set that flag for the whole table.
                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[sb, 3].Text, "44AD", false) == 0)
                {
                    blnOficialSite = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[sb, 3].Text, "44ADA", false) == 0)
                {
                    blnProSite = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[sb, 3].Text, "44AE", false) == 0)
                {
                    blnPresumptivefourfour = true;
                }
            }
            // Positive 44AD income with no 44AD row in the business table is reported. The next
            // two checks do the same for 44ADA receipts and for a non-empty 44AE vehicle table.
            if (Conversion.Val(txtTotal44AD.Text) > 0 & !blnOficialSite)
            {
                strMessage = "Business Income 44AD is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (Conversion.Val(txtGTO44ADA.Text) > 0 & !blnProSite)
            {
                strMessage = "Business Income 44ADA is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            if (spr44AE_Sheet1.NonEmptyRowCount > 0 & !blnPresumptivefourfour)
            {
                strMessage = "Business Income 44AE is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                sprValidation_Sheet1.Cells[i, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            short sn4;
            // Everything in this block is checked arithmetic, so the short casts and counter
            // increments throw OverflowException instead of wrapping.
            checked
            {
                for (sn4 = (short)(sprTaxPayment_Sheet1.NonEmptyRowCount - 1), sb = 0; sb <= sn4; sb = (short)(sb + 1))
                {
                    // The BSR code must have at least 7 characters after trimming; blank text
                    // fails both sides of the |.
                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[sb, 1].Text, "", false) == 0 | Strings.Len(Strings.Trim(sprTaxPayment_Sheet1.Cells[sb, 1].Text)) < 7)
                    {
                        strMessage = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + Conversions.ToString((sb + 1)) + " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    // An unreadable date is reported here, and the order checks below run only for
                    // dates that parse, so the two never both fire for one row.
                    if (Information.IsDate(sprTaxPayment_Sheet1.Cells[sb, 2].Text) == false)
                    {
                        strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString((sb + 1)) + " of Schedule IT. If not applicable leave the Table blank no need to give zero";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }

                    if (Information.IsDate(sprTaxPayment_Sheet1.Cells[sb, 2].Text) == true)
                    {
                        // Advance Tax dates must not fall after the fixed cutoff and SA Tax dates
                        // must not fall before it, so a date equal to the cutoff passes both.
                        // Conversions.ToDate parses both the cell text and the cutoff string under
                        // the current culture.
                        if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[sb, 0].Text, "Advance Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[sb, 2].Text.ToString()), Conversions.ToDate("31/03/2024")) > 0)
                        {
                            strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString((sb + 1)) + " of Schedule IT.Adv Tax date of deposit should be between 01/04/2022 and 31/03/2024.";
                            sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                            sprValidation_Sheet1.Cells[i, 1].Tag = "sprTaxPayment";
                            WriteErrorFile(i, strMessage);
                            i = (i + 1);
                        }
                        if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[sb, 0].Text, "SA Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[sb, 2].Text.ToString()), Conversions.ToDate("31/03/2024")) < 0)
                        {
                            strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString((sb + 1)) + " of Schedule IT. SA Tax date of deposit should be after 31/03/2024 for A.Y 2024-25";
                            sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                            sprValidation_Sheet1.Cells[i, 1].Tag = "sprTaxPayment";
                            WriteErrorFile(i, strMessage);
                            i = (i + 1);
                        }
                    }
                    // The challan serial number is required and may have at most 5 characters.
                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[sb, 3].Text, "", false) == 0 | sprTaxPayment_Sheet1.Cells[sb, 3].Text.Length > 5)
                    {
                        strMessage = "Tax Payments-Row(" + Conversions.ToString((sb + 1)) + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                // Each salary TDS row needs the employer TAN and the employer name.
                i2 = (sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
                for (int i4 = 0; i4 <= i2; i4 = (i4 + 1))
                {
                    if (Operators.CompareString(sprTDSOnSalary_Sheet1.Cells[i4, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i4 + 1)) + ")  --  TAN of Employer should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnSalary";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprTDSOnSalary_Sheet1.Cells[i4, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i4 + 1)) + ")  --  Name of Employer should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnSalary";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                dblValue1 = 0;
                dblValue2 = 0;
                // Per-row checks on TDS other than salary. The TAN is required, and a positive
                // column 2 amount needs a non-zero year in column 1. The income head is required,
                // and the gross amount in column 5 may not be negative.
                short sn5 = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
                for (int i5 = 0; i5 <= sn5; i5 = (i5 + 1))
                {
                    if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i5, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TDS Other than Salary-Row(" + Conversions.ToString((i5 + 1)) + ")  --  TAN of Deductor should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i5, 2].Value) > 0 & Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i5, 1].Value) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i5 + 1)) + ")  --  Enter Financial Year in which TDS deducted.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i5, 6].Text, "", false) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i5 + 1)) + ")  select Income head.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i5, 5].Value) < 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i5 + 1)) + ")  Gross Amount Negative not alllowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 6;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                // Both totals restart at 0 before the head-wise sums below.
                dblValue1 = 0;
                dblValue2 = 0;
                short sn6 = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
                // Totals the gross amount in column 5 by income-head text: dblValue1 collects
                // "from Exempt Income" rows and dblValue2 collects "from House Property" rows.
                for (int i6 = 0; i6 <= sn6; i6 = (i6 + 1))
                {
                    if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i6, 6].Text, "from Exempt Income", false) == 0)
                    {
                        dblValue1 = dblValue1 + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i6, 5].Value);
                    }
                    if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i6, 6].Text, "from House Property", false) == 0)
                    {
                        dblValue2 = dblValue2 + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i6, 5].Value);
                    }
                }

                // Exempt-income TDS gross above txtExemptOth adds a row, and house-property TDS
                // gross above txtHPRent adds another; equal amounts pass.
                if (dblValue1 > Conversion.Val(txtExemptOth.Text))
                {
                    strMessage = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }
                if (dblValue2 > Conversion.Val(txtHPRent.Text))
                {
                    strMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }

                dblValue1 = 0;
                // 26QC rows go through the same checks shifted one column to the right, and the
                // gross of rows whose head value is "HP" is summed into dblValue1.
                int i7 = (sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
                for (int i8 = 0; i8 <= i7; i8 = (i8 + 1))
                {
                    if (Operators.CompareString(sprTDS26QC_Sheet1.Cells[i8, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TDS Other than Salary-Row(" + Conversions.ToString((i8 + 1)) + ")  --  TAN of Deductor should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDS26QC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Conversion.Val(sprTDS26QC_Sheet1.Cells[i8, 3].Value) > 0 & Conversion.Val(sprTDS26QC_Sheet1.Cells[i8, 2].Value) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i8 + 1)) + ")  --  Enter Financial Year in which TDS deducted.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDS26QC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprTDS26QC_Sheet1.Cells[i8, 7].Text, "", false) == 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i8 + 1)) + ")  select Income head.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDS26QC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Conversion.Val(sprTDS26QC_Sheet1.Cells[i8, 6].Value) < 0)
                    {
                        strMessage = "TDS-Row(" + Conversions.ToString((i8 + 1)) + ")  ross Amount Negative not allowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDS26QC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprTDS26QC_Sheet1.Cells[i8, 7].Value, "HP", false)))
                    {
                        dblValue1 = dblValue1 + Conversion.Val(sprTDS26QC_Sheet1.Cells[i8, 6].Value);
                    }
                }

                // This total is compared with the rent on its own, not added to the
                // other-than-salary figure. With 80,000 there, 70,000 here and rent of 100,000,
                // neither message is raised.
                if (dblValue1 > Conversion.Val(txtHPRent.Text))
                {
                    strMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                    sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[i, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(i, strMessage);
                    i = (i + 1);
                }

                // Each TCS row needs the collector's TAN and name.
                i7 = (sprTCS_Sheet1.NonEmptyRowCount - 1);
                for (int i9 = 0; i9 <= i7; i9 = (i9 + 1))
                {
                    if (Operators.CompareString(sprTCS_Sheet1.Cells[i9, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TCS - Row(" + Conversions.ToString((i9 + 1)) + ")  --  TAN of Collector should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTCS";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(sprTCS_Sheet1.Cells[i9, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "TCS - Row(" + Conversions.ToString((i9 + 1)) + ")  --  Name of Collector should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "sprTCS";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                i7 = (spr80GA_Sheet1.NonEmptyRowCount - 1);
                for (int i10 = 0; i10 <= i7; i10 = (i10 + 1))
                {
                    // A cash amount in column 7 above 2000 is reported, and 2000 exactly passes;
                    // the comparison works on the cell's object value.
                    if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[i10, 7].Value, 2000, false))
                    {
                        strMessage = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[i10, 7].Value, 2000, false))
                    {
                        strMessage = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[i10, 7].Value, 2000, false))
                    {
                        strMessage = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[i10, 7].Value, 2000, false))
                    {
                        strMessage = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    // Donee name, address, city, state, PIN and PAN are each required, so one
                    // blank donee entry can add six rows.
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- Name should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- Address should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 2].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- City should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 3].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- State should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 4].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- PIN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 5].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString((i10 + 1)) + ") -- PAN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    // The comparison is binary, so case matters. When the donee PAN and the
                    // verification PAN are both blank they compare equal, and a blank donee PAN
                    // then adds this row as well as the blank-PAN row.
                    if (Operators.CompareString(spr80GA_Sheet1.Cells[i10, 5].Text, txtVerificationPAN.Text, false) == 0)
                    {
                        strMessage = "Donee PAN should not be same as verification PAN";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GA";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }


                // The 80GB table repeats the same donee checks, each row tagged with its own
                // sheet; 80GC and 80GD follow below.
                i7 = (spr80GB_Sheet1.NonEmptyRowCount - 1);
                for (int i11 = 0; i11 <= i7; i11 = (i11 + 1))
                {
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- Name should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- Address should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 2].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- City should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 3].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- State should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 4].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- PIN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 5].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString((i11 + 1)) + ") -- PAN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GB_Sheet1.Cells[i11, 5].Text, txtVerificationPAN.Text, false) == 0)
                    {
                        strMessage = "Donee PAN should not be same as verification PAN";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GB";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                i7 = (spr80GC_Sheet1.NonEmptyRowCount - 1);
                for (int i12 = 0; i12 <= i7; i12 = (i12 + 1))
                {
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- Name should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- Address should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 2].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- City should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 3].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- State should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 4].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- PIN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 5].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString((i12 + 1)) + ") -- PAN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GC_Sheet1.Cells[i12, 5].Text, txtVerificationPAN.Text, false) == 0)
                    {
                        strMessage = "Donee PAN should not be same as verification PAN";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GC";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

                short sn7 = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
                for (int i13 = 0; i13 <= sn7; i13 = (i13 + 1))
                {
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 0].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deductionsubject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- Name should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 1].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- Address should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 2].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- City should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 3].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- State should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 4].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- PIN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 5].Text, string.Empty, false) == 0)
                    {
                        strMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString((i13 + 1)) + ") -- PAN should not be Blank";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                    if (Operators.CompareString(spr80GD_Sheet1.Cells[i13, 5].Text, txtVerificationPAN.Text, false) == 0)
                    {
                        strMessage = "Donee PAN should not be same as verification PAN";
                        sprValidation_Sheet1.Cells[i, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[i, 1].Tag = "spr80GD";
                        WriteErrorFile(i, strMessage);
                        i = (i + 1);
                    }
                }

            }


            // Nil total income alongside positive tax-payable income is reported as inconsistent.
            if (Conversion.Val(txtTotalIncome.Text) == 0 & Conversion.Val(txtTaxPayableIncome.Text) > 0)
            {
                strMessage = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTotalIncome";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Any positive tax payable adds a row, and that row counts toward the non-empty total
            // like every other message.
            if (Conversion.Val(txtTaxPayable.Text) > 0)
            {
                strMessage = "Tax Payable is available.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTaxPayable";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Compares 8% of other plus cash turnover with the declared income. Math.Round rounds
            // halves to even, so 8% of 12,506.25 = 1,000.5 becomes 1,000. With turnover of
            // 1,500,000 the minimum is 120,000, and 119,999 is reported.
            if (Math.Round((Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text)) * 0.08d) > Conversion.Val(txtGTO8Per.Text))
            {
                strMessage = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGrossInc44AD";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Takes 6% of account-payee receipts, rounded the same way: receipts of 1,000,000
            // require income of at least 60,000.
            if (Math.Round(Conversion.Val(txtGTOaccount.Text) * 0.06d) > Conversion.Val(txtGTO6Per.Text))
            {
                strMessage = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGTO6Per";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Takes 50% of 44ADA receipts: 2,000,001 gives 1,000,000.5, which rounds to 1,000,000,
            // so declared income of 1,000,000 passes.
            if (Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5d) > Conversion.Val(txt44ADA.Text))
            {
                strMessage = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txt44ADA";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // This is the upper bound to the 8% check: declared income may not exceed other plus
            // cash turnover.
            if (Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text) < Conversion.Val(txtGTO8Per.Text))
            {
                strMessage = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGTO8Per";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The same upper bound applies to the 6% part against account-payee receipts.
            if (Conversion.Val(txtGTOaccount.Text) < Conversion.Val(txtGTO6Per.Text))
            {
                strMessage = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGTO6Per";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }

            // Both conditions must hold. With receipts of 30,000,000 the cash limit is 1,500,000,
            // so cash of 1,600,000 is reported, while receipts of exactly 20,000,000 never trigger
            // the check.
            if (Conversion.Val(txtGTO44AD.Text) > 20000000d & Conversion.Val(txtGTOCash.Text) > Conversion.Val(txtGTO44AD.Text) * 0.05d)
            {
                strMessage = "If Gross Receipts u/s 44AD are more than Rs.2 Crore and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGTO44AD";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The same rule applies to 44ADA with a 5,000,000 threshold: receipts of 6,000,000
            // allow cash up to 300,000.
            if (Conversion.Val(txtGTO44ADA.Text) > 5000000d & Conversion.Val(txtGTO44ADACash.Text) > Conversion.Val(txtGTO44ADA.Text) * 0.05d)
            {
                strMessage = "If Gross Receipts u/s 44ADA are more than Rs.5000000 and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[i, 0].Tag = 5;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGTO44ADA";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }

            // Skipped when blnNewTaxRegime is true. Otherwise gross total income must equal salary
            // plus business plus house property plus other sources exactly.
            if (blnNewTaxRegime == false && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text))
            {
                strMessage = "Total of Business+ Salary+House Propery+Other Sources should be equal to Gross Salary";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtGrossTotalIncome";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // Compares the TCS claimed with the schedule TCS total exactly; any difference adds
            // this row.
            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                strMessage = "TCS Claimed should be equal to Schedule TCS.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 3;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtTDSPaid";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The loss limit is strict: -200,000 passes and -200,001 is reported for a property
            // typed exactly "Self Occupied".
            if (Conversion.Val(txtHouseIncome.Text) < -200000d & Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0)
            {
                strMessage = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtHouseIncome";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // A blank property type is treated like "Self Occupied", so any positive rent or
            // municipal tax with either type adds a row.
            if ((Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0 | Operators.CompareString(cboHPType.Text, "", false) == 0) & (Conversion.Val(txtHPRent.Text) > 0 | Conversion.Val(txtHPMuncipal.Text) > 0))
            {
                strMessage = "If Property is Self Occupied then Gross rent received/ receivable/ letable value and Tax paid to local authorities should be Zero.";
                sprValidation_Sheet1.Cells[i, 0].Tag = 1;
                sprValidation_Sheet1.Cells[i, 1].Tag = "txtHouseIncome";
                WriteErrorFile(i, strMessage);
                i = (i + 1);
            }
            // The outcome comes from the sheet's non-empty rows rather than from i, so it depends
            // on WriteErrorFile putting content into row i.
            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                blnNoError = false;
            }
            if (blnNoError & intButton == 0)
            {
                // A validation-only call with no rows confirms success and then runs
                // ComputationDetails.
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly);
                ComputationDetails();
            }
            else if (!blnNoError & intButton == 1)
            {
                // On the JSON path with rows present, the message reports the file at filePath,
                // and then the tab at index 9 is selected.
                Interaction.MsgBox("Json File Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                TabControl1.SelectTab(9);
            }
            else if (blnNoError & intButton == 1)
            {
                // On the JSON path with no rows, the file at filePath goes to
                // JsonValidationSW.ITRSelection with "4" as the first argument, before
                // ComputationDetails runs.
                MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
                var clsValidateJSON = new JsonValidationSW();
                clsValidateJSON.ITRSelection("4", filePath);
                ComputationDetails();
                // The closing message depends on txtTaxPayable: a positive amount shows the
                // critical payment reminder, and anything else shows the information message.
                if (Conversion.Val(txtTaxPayable.Text) > 0)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." + Constants.vbNewLine + "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
                }
                else
                {
                    Interaction.MsgBox("Json File Genarated is a Valid Json File." + Constants.vbNewLine + " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
                }
                if (blnNonAck == false)
                {
                    // Calls the click handler directly with null sender and event arguments, and
                    // only when blnNonAck is false.
                    PicNonEReturnAckno_Click(null, null);
                }
            }
        }
    }
}
