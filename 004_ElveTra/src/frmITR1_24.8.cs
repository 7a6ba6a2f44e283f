/*
 * Validates the ITR-1 entry form by running a long, fixed sequence of independent checks over its
 * text boxes, combo boxes and grid sheets, and never stops at the first failure. Every failed
 * check fills one row of the validation sheet. Column 0 gets a numeric tag, column 1 gets the name
 * of the offending control, and the message goes to WriteErrorFile. The shared counter intCtr then
 * moves to the next row, so messages appear in the order the checks run. After the last check, the
 * validation sheet's non-empty row count and intButton decide the outcome: confirm success, run
 * the JSON validator and acknowledgement steps, or switch tabs.
 */
using System;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// intButton selects the closing path. With 0 a clean run is confirmed as a data check.
        /// With 1 the method reports on a JSON file that is expected to exist already at filePath.
        /// Any other value, and a failed run with 0, ends in the branch that only selects tab index
        /// 8. The method returns nothing: its results are the rows left in sprValidation_Sheet1 and
        /// the dialogs and calls made at the end.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            // Purpose: To verify Json file generated.
            int intCtr = 0;
            // Starts true and is cleared only at the very end, from the validation sheet's
            // non-empty row count rather than from intCtr.
            bool blnFlag = true;
            string strMessage;
            // dblSec80GPercent serves as a scratch running total for several unrelated sections:
            // salary allowances, other sources, the TDS sheets and then savings interest. It is
            // reset to zero before each use. dblIngoneAnotherPanSum holds the tax payment sheet
            // total.
            double dblSec80GPercent = 0, dblIngoneAnotherPanSum;
            // Sum of savings-account and deposit interest taken from the other sources sheet; it
            // is the upper bound for an 80TTB claim.
            double dblSum919Sum;
            // Counts 80TTA and 80TTB rows that passed their own rule with a positive amount; a
            // count of two or more raises the either-or message.
            short shtRowCount;
            // intD, intD1, intA and intA1 hold a sheet's last row index (row count minus one), and
            // intCtr1, intCtr2, intR and intR1 are the matching row counters. For an empty sheet
            // the bound is -1, so that loop body never runs.
            short intD;
            short intCtr1;
            short intA;
            short intR;
            short intD1;
            short intCtr2;
            short intA1;
            short intR1;
            // Setting zero rows before resizing discards every row and tag left by an earlier run,
            // so the sheet holds only this run's messages before it is given 50 empty rows.
            sprValidation_Sheet1.RowCount = 0;
            sprValidation_Sheet1.RowCount = 50;
            // Two columns per message row: column 0 carries a numeric tag and column 1 the control
            // name as a string, both stored in the cell Tag rather than its text.
            sprValidation_Sheet1.ColumnCount = 2;

            // Salary in any of txtSal, txtSalPer or txtSalLieu conflicts with the 'Not Applicable
            // : NA' employer category. Conversion.Val reads only the leading number and gives 0
            // for blank or non-numeric text, so blank boxes add nothing. Text such as '1,000'
            // reads as 1, which still makes the sum positive and fires the rule.
            if (string.Compare(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0  
                && Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0)
            {
                strMessage = "Nature of Employement Not Applicable-NA not for Salary Income ";
                // Every failed check repeats these four steps in this order: tag column 0, tag
                // column 1, pass the current row index and message to WriteErrorFile, then advance
                // intCtr. The tags and the WriteErrorFile call must all use the same row before
                // the counter moves on.
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Only totals strictly above 5000000 fail, so a total of exactly 5000000 passes.
            if (Conversion.Val(txtTotalIncome.Text) > 5000000)
            {
                strMessage = "Assessee's total income should not be greater than Rs 5000000/- for filing ITR-1 ";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // i is not declared in this method, so this loop, and the later loops that use i
            // without a type, run on a member of the form. Rows 0 to NonEmptyRowCount-1 are
            // scanned, and the row number in each message is one-based, so row index 0 is reported
            // as row no.1.
            for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i += 1)
            {
                if (string.Compare(spr80GGC_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    // A blank donation date in column 0 is reported per row. One 80GGC row can add
                    // up to three messages, one for each failed column.
                    strMessage = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Column 5 holds the transaction reference; only a blank value is tested, not its
                // format.
                if (string.Compare(spr80GGC_Sheet1.Cells[i, 5].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }

                // The IFSC fails when blank or when its fifth character is not '0'. Strings.Mid is
                // one-based and returns an empty string for text shorter than five characters, so
                // a very short code fails as well. For 'ABCD0123456' the fifth character is '0',
                // so the row passes this rule.
                if (string.Compare(spr80GGC_Sheet1.Cells[i, 6].Text, "", false) == 0 || string.Compare(Strings.Mid(spr80GGC_Sheet1.Cells[i, 6].Text, 5, 1), "0", false) != 0)
                {
                    strMessage = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                // Each 80DD row is checked column by column, and each failed column adds its own
                // message, so a single row can produce up to six.
                for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    // Column 0 must hold the nature of disability and column 2 the dependent type;
                    // column 1 is not checked here.
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 0].Text, "", false) == 0)
                    {
                        strMessage = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 2].Text, "", false) == 0)
                    {
                        strMessage = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // PAN in column 3 must be exactly 10 characters. A blank value has length 0
                    // and fails the same test, so one message covers both cases.
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 3].Text, "", false) == 0 || Strings.Len(spr80DD_Sheet1.Cells[i, 3].Text)  != 10)
                    {
                        strMessage = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // The Aadhar number in column 4 is optional. A blank cell passes, while any
                    // filled value must be exactly 12 characters, so 11 or 13 characters fail.
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 4].Text, "", false) != 0 && Strings.Len(spr80DD_Sheet1.Cells[i, 4].Text) != 12)
                    {
                        strMessage = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    } 
                    // The date in column 5 is required, but only blankness is tested; the text is
                    // not parsed as a date.
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 5].Text, "", false) == 0)
                    {
                        strMessage = "Schedule 80DD:Please enter the Date at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // The acknowledgement number in column 6 is optional, but a filled value must
                    // be exactly 15 characters; 14 characters fail.
                    if (string.Compare(spr80DD_Sheet1.Cells[i, 6].Text, "", false) != 0 && Strings.Len(spr80DD_Sheet1.Cells[i, 6].Text) != 15)
                    {
                        strMessage = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80DD";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
            }

            // The 80U sheet follows the 80DD pattern with fewer columns: disability in column 0,
            // date in column 2 and an optional 15-character acknowledgement number in column 3.
            for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i += 1)
            {
                if (string.Compare(spr80U_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80U";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }

                if (string.Compare(spr80U_Sheet1.Cells[i, 2].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80U:Please enter the Date at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80U";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }

                // As in 80DD, a blank acknowledgement number passes and a filled one must have
                // exactly 15 characters.
                if (string.Compare(spr80U_Sheet1.Cells[i, 3].Text, "", false) != 0 && Strings.Len(spr80U_Sheet1.Cells[i, 3].Text) != 15)
                {
                    strMessage = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80U";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }
            // This rule only shows a message through TPITRMod1.ShowMessage. It writes no
            // validation row and does not advance intCtr, so it never makes the run fail. It reads
            // row 0 of dtAssesseeInfo, so that table must hold at least one row. Any value other
            // than exactly 'No', including blank, shows the message.
            if (string.Compare(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
            {
                TPITRMod1.ShowMessage("'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.'\r\n For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.");
            }

            //Part A :Personal Info
            if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0 && string.Compare(cboNewregmOUT.Text, "Yes", false) == 0)
            {
                // Both combo boxes set to 'Yes' is the only contradictory pair tested; every other
                // combination, blanks included, passes this rule.
                strMessage = "PERSONAL INFORMATION : If Selected opted New Tax regime 'YES' then select Opted out New Tax Regime 'No' ";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A blank regime choice is reported on its own; the two cross-checks below then test a
            // 'Yes' or 'No' choice against the computed flag.
            if (string.Compare(cboNewTaxRegime.Text, "", false) == 0)
            {
                strMessage = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // blnNewTaxRegime is a form member, so the tax computation must have set it before
            // this method runs. 'Yes' with the flag false is reported here, and 'No' with the flag
            // true is reported below. A blank combo matches neither test.
            if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0 && blnNewTaxRegime == false)
            {
                strMessage = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(cboNewTaxRegime.Text, "No", false) == 0 && blnNewTaxRegime)
            {
                strMessage = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Under the new regime every Chapter VIA row except 80CCDEmployer must show no
            // positive amount. Each offending row adds its own message. This loop reads the amount
            // from column 1, while the later deduction loop reads column 2.
            for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i += 1)
            {
                if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0 
                    && string.Compare(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployer", false) != 0 
                    && Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value) > 0)
                {
                    strMessage = "In case of New Tax Regime only section 80CCDEmployer applicable in Chapter VIA.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }
            // One message covers all eight listed schedule sheets. Filling any of them while the
            // new regime is 'Yes' yields a single row, however many of them hold data.
            if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0 
                && (spr80GA_Sheet1.NonEmptyRowCount > 0 || spr80GB_Sheet1.NonEmptyRowCount > 0 
                || spr80GC_Sheet1.NonEmptyRowCount > 0 || spr80GD_Sheet1.NonEmptyRowCount > 0
                || spr80GGA_Sheet1.NonEmptyRowCount > 0 || spr80U_Sheet1.NonEmptyRowCount > 0
                || spr80DD_Sheet1.NonEmptyRowCount > 0 || spr80GGC_Sheet1.NonEmptyRowCount > 0))
            {
                strMessage = "In case of New Tax Regime Schedule 80G /80GGA/80DD/80U/80GGC Not applicable.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Any residential status other than exactly 'Resident', compared case-sensitively,
            // fails. The row is tagged with txtLastName as its control.
            if (string.Compare(dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString(), "Resident", false) != 0)
            {
                strMessage = "PERSONAL INFORMATION : ITR applicable only for Resident.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtLastName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Strings.Len counts characters and gives 0 for a null string, so an empty first or
            // middle name passes these length limits; neither name is mandatory.
            if (Strings.Len(txtFirstName.Text) > 25)
            {
                strMessage = "PERSONAL INFORMATION : First Name upto 25 Character only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtFirstName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (Strings.Len(txtMiddleName.Text) > 25)
            {
                strMessage = "PERSONAL INFORMATION : Middle Name upto 25 Character only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtMiddleName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // The surname is both mandatory and length-limited. Blank and more than 75 characters
            // fail with one shared message, so 75 characters pass.
            if (string.Compare(txtLastName.Text, string.Empty, false) == 0 || Strings.Len(txtLastName.Text) > (75))
            {
                strMessage = "PERSONAL INFORMATION : Last Name or Surname should not be blank or Upto 75 Character only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtLastName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Part A PAN is only tested for blankness here; its length is not checked in this
            // part.
            if (string.Compare(txtPAN.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtPAN";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress1.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress1.Text))
            {
                strMessage = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress1";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress2.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress2.Text))
            {
                strMessage = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress2";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress3.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress3.Text))
            {
                strMessage = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress3";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress4.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress4.Text))
            {
                strMessage = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress4";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress1.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress1";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtAddress4.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Area or Locality should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAddress4";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // City, state, PIN, mobile number and email are each required. Only blankness is
            // tested, not format, except for the email pattern that follows.
            if (string.Compare(txtCity.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Town/City/District should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtCity";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(cboState.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboState";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtPIN.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtPIN";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtMobileNo1.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtMobileNo1";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(txtEmail.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtEmail";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // The email is trimmed before the pattern match, but the blank check above uses the
            // raw text, so whitespace-only input passes that check and fails this one. The pattern
            // needs the local part and each domain label to start and end with a letter or digit,
            // and a final label of two or three letters, so a four-letter final label fails.
            // IgnoreCase makes the letter classes case-insensitive.
            if (string.Compare(txtEmail.Text, "", false) != 0 && !(System.Text.RegularExpressions.Regex.Match(Strings.Trim(txtEmail.Text), "^([0-9a-zA-Z]([-.\\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\\w]*[0-9a-zA-Z]\\.)+[a-zA-Z]{2,3})$", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Success))
            {
                strMessage = "Part A Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtEmail";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Information.IsDate decides validity, so any text it can parse as a date passes; the
            // value is not compared against any range here.
            if (!Information.IsDate(mskDOB.Text))
            {
                strMessage = "Part A Personal Information  --  Date of Birth should be valid date";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "mskDOB";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A blank employer category is reported here; the earlier and later category rules
            // then rely on the exact category texts such as 'Not Applicable : NA' and 'Others :
            // OTH'.
            if (string.Compare(cboEmployerCategory.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // The 'Not Applicable : NA' category excludes professional tax, so any positive amount
            // in txtSal16iiiDed fails while that category is selected.
            if (string.Compare(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0  
                && Conversion.Val(txtSal16iiiDed.Text) > 0)
            {
                strMessage = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // PART A FILING STATUS
            if (string.Compare(cboReturnCode.Text, string.Empty, false) == 0)
            {
                // Return section and return type are required independently; the pairing rules
                // below only make sense once both are filled.
                strMessage = "Part A Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (string.Compare(cboReturnType.Text, string.Empty, false) == 0)
            {
                strMessage = "Part A Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnType";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A return under the revised code needs two extra values: the original acknowledgement
            // number, which is trimmed so that spaces alone count as blank, and an original filing
            // date that Information.IsDate accepts.
            if (string.Compare(cboReturnCode.Text, "17-Revised u/s 139(5)", false) == 0)
            {
                if (string.Compare(Strings.Trim(txtAcknowNo.Text), "", false) == 0)
                {
                    strMessage = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (!Information.IsDate(txtRetDate.Text))
                {
                    strMessage = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtRetDate";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }
            // Return type 'Original' combined with the revised return code is contradictory and
            // reported; every other pairing passes.
            if (string.Compare(cboReturnType.Text, "Original", false) == 0 && string.Compare(cboReturnCode.Text, "17-Revised u/s 139(5)", false) == 0)
            {
                strMessage = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnType";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            //68.For filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?
            if (string.Compare(cboSevenProvo.Text, "", false) == 0)
            {
                // The seventh proviso question must be answered; only a blank combo fails.
                strMessage = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboSevenProvo";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            //68 condition
            if (string.Compare(cboElectric.Text, "Yes", false) == 0)
            {
                // The electricity and foreign travel rules run only when cboElectric is exactly
                // 'Yes'. With any other value none of the three rules in this block are evaluated.
                if (string.Compare(cboTravelExpenses.Text, "", false) == 0  
                    || string.Compare(cboElectric.Text, "", false) == 0)
                {
                    strMessage = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboElectric";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Foreign travel marked 'Yes' needs an amount of at least 200000, so 150000 fails
                // and 200000 passes. Because this sits inside the electricity block, it runs only
                // when electricity is also 'Yes'.
                if (string.Compare(cboTravelExpenses.Text, "Yes", false) == 0  
                    && Conversion.Val(txtTravelExpenses.Text) < 200000)
                {
                    strMessage = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Electricity marked 'Yes' needs an amount of at least 100000, so 99999 fails and
                // 100000 passes.
                if (string.Compare(cboElectric.Text, "Yes", false) == 0 
                    && Conversion.Val(txtElectric.Text) < 100000)
                {
                    strMessage = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtElectric";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }

            //Part B TI
            if (Conversion.Val(txtSal16iaDed.Text) > 50000)
            {
                // The salary caps are inclusive: an amount equal to the cap passes and only larger
                // values fail, so a standard deduction of 50000 passes and 50001 fails.
                strMessage = "Salary Detail: Standard deduction upto 50 thousand only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // The entertainment allowance and the professional tax each have an inclusive cap of
            // 5000; 5000 passes and 5001 fails.
            if (Conversion.Val(txtSal16iiDed.Text) > 5000)
            {
                strMessage = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (Conversion.Val(txtSal16iiiDed.Text) > 5000)
            {
                strMessage = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Column 2 of every salary allowance row is summed, and in the same pass any row with
            // no item selected in column 0 is flagged. Blank or non-numeric amounts count as 0
            // through Conversion.Val.
            dblSec80GPercent = 0;
            for (short i = 0; i <= (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value);
                if (string.Compare(sprSalAllowance_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    strMessage = "Salary Detail: Select item from list in salary allowances in row no. " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }
            // The total box must equal the sheet sum exactly as doubles. For example, allowances
            // of 1000 and 2500 require txtSalAllow to read 3500.
            if (Conversion.Val(txtSalAllow.Text) != dblSec80GPercent)
            {
                strMessage = "Salary Detail: Salary allowances total Should be same as Total column.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSalAllowance";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Other Allowance Validation
            if (Conversion.Val(txtSal16iiDed.Text) > 0  
                && string.Compare(cboEmployerCategory.Text, "Others : OTH", false)  == 0)
            {
                // For the 'Others : OTH' category any positive entertainment allowance fails, even
                // one below the 5000 cap tested earlier. So 3000 passes the cap rule but fails
                // here.
                strMessage = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Contains matches any category text that includes 'Pensioners', so one test covers
            // every such category. Any positive professional tax then fails.
            if (cboEmployerCategory.Text.Contains("Pensioners") && Conversion.Val(txtSal16iiiDed.Text) > 0)
            {
                strMessage = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtSalDed";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Part B House Property
            if (Conversion.Val(txtHPMuncipal.Text) > 0 && Conversion.Val(txtHPRent.Text) == 0)
            {
                // Municipal tax may only be claimed against a non-zero rent value. Rent of 0 with
                // municipal tax of 5000 fails.
                strMessage = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtHPMuncipal";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A property typed 'Let Out' must show a non-zero rent value; a blank rent reads as 0
            // and fails.
            if (Conversion.Val(txtHPRent.Text) == 0 && string.Compare(cboHPType.Text, "Let Out", false)  == 0)
            {
                strMessage = "House Property: If house property type let out then annual lettable value should be greater than.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtHPRent";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A house property loss larger than 200000 is allowed only for 'Let Out'. A result of
            // -250000 with 'Self-Occupied' or a blank type fails, while exactly -200000 passes.
            if (Conversion.Val(txtHouseIncome.Text) < -200000 && string.Compare(cboHPType.Text, "Let Out", false)  != 0)
            {
                strMessage = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtHouseIncome";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // Any selection other than the first list entry fails when rent or municipal tax is
            // non-zero. With nothing selected SelectedIndex is -1, which also fails.
            if (cboHPType.SelectedIndex  != 0 && (Conversion.Val(txtHPRent.Text) != 0 || Conversion.Val(txtHPMuncipal.Text) != 0))
            {
                strMessage = "If Rent receive or muncipal tax paid then select House Property is let out. ";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboHPType";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            // A blank type with rent, annual value or interest filled is reported. When all three
            // are zero the type may stay blank.
            if (string.Compare(cboHPType.Text, "", false) == 0 
                && (Conversion.Val(txtHPRent.Text) != 0 || Conversion.Val(txtHPAnnu.Text) != 0 || Conversion.Val(txtHpInterest.Text) != 0))
            {
                strMessage = " Please select type of House Property.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboHPType";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            // Relief u/s 89A on salary may not exceed the notified-country income it relates to.
            // Income of 100000 with relief of 120000 fails, and relief of 100000 passes.
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                strMessage = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Part B TI Other Sources
            dblSec80GPercent = 0;
            // Rebuilds the other sources total from column 2 and checks each row: a missing item
            // in column 0, plus extra rules for the 'NOT89A' and 'DIV' item codes that compare the
            // row with the quarterly breakup sheet.
            for (short i = 0; i <= (short)(sprOS_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
                if (string.Compare(sprOS_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    strMessage = "Other Sources : Select Item from list in row no. " + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprOS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // ConditionalCompareObjectEqual compares the stored value of column 0 with the
                // code, whereas the blank test above uses the displayed Text of the same cell.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                {
                    // For a 'NOT89A' row the relief in txtIncreliefus89AOS must not exceed that
                    // row's amount; relief equal to the amount passes.
                    if (Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value) < Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strMessage = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtIncreliefus89AOS";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // Row 1 of sprOSAccruDtls holds the quarterly split in columns 1 to 5, and its
                    // sum must equal the row amount less the 89A relief. With an amount of 100000
                    // and relief of 20000, the five cells must add up to 80000. Every 'NOT89A' row
                    // is compared with this same breakup row.
                    if (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value) +
                        Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)  +
                        Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)  +
                        Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value) +
                        Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value) != Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value) - Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strMessage = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprOS";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
                // A 'DIV' row must equal the sum of row 0, columns 1 to 5, of the breakup sheet. A
                // dividend of 40000 needs five cells that total 40000, for example 10000 in four
                // of them and 0 in the fifth.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false) 
                    && (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value) + 
                       Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value) + 
                       Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value) +
                       Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value) +
                       Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)
                       != Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value)))
                {
                    strMessage = "Other Sources : Dividend income in Other Sources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprOS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }

            // The other income box must equal the sheet total less the 57(iia) deduction. A sheet
            // total of 50000 with a deduction of 15000 requires 35000.
            if (Conversion.Val(txtOtherIncome.Text) != dblSec80GPercent - Conversion.Val(txtDed57iia.Text))
            {
                strMessage = "Other Sources : Total should be same as sheet total.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprOS";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //PART B TI Schedule BA
            dblSec80GPercent = 0;
            // An empty bank sheet yields exactly one message; otherwise every row is checked and
            // nothing is reported for the sheet as a whole.
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                strMessage = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            else
            {
                for (short i = 0; i <= (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); i += 1)
                {
                    // The IFSC rules form an else-if chain, so each row reports at most one IFSC
                    // problem: a blank code first, then a fifth character other than '0', then a
                    // length other than 11. For example, 'ABCD0123456' passes all three, and
                    // 'ABCD012345' stops at the length test.
                    if (string.Compare(sprSchBA_Sheet1.Cells[i, 0].Text, "", false) == 0)
                    {
                        strMessage = "Please Provide IFSC in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    else if (string.Compare(Strings.Mid(sprSchBA_Sheet1.Cells[i, 0].Text, 5, 1), "0", false) != 0)
                    {
                        strMessage = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    else if (Strings.Len(sprSchBA_Sheet1.Cells[i, 0].Text) != 11)
                    {
                        strMessage = "Please Provide IFSC 11 Character in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    else if (string.Compare(Strings.Mid(sprSchBA_Sheet1.Cells[i, 0].Text, 5, 1), "0", false) != 0)
                    {
                        strMessage = "Please Provide IFSC Code fifth character should be Zero in Bank Detail Row No " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }

                    // Bank name, account number and account type are checked independently of the
                    // IFSC chain, so one row can add up to four messages.
                    if (string.Compare(sprSchBA_Sheet1.Cells[i, 1].Text, "", false) == 0)
                    {
                        strMessage = "Please Provide Bank Name in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // The account number must be non-empty and accepted by Versioned.IsNumeric, so
                    // an account number containing letters fails with the same message as a blank
                    // one.
                    if (string.Compare(sprSchBA_Sheet1.Cells[i, 2].Text, "", false) == 0 ||
               !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[i, 2].Text))
                    {
                        strMessage = "Please Provide A/c No in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    // The account type in column 3 is required; only blankness is tested.
                    if (string.Compare(sprSchBA_Sheet1.Cells[i, 3].Text, "", false) == 0)
                    {
                        strMessage = "Please Select Type of Account in Bank Detail Row No. " + (i + 1).ToString();
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
            }
            // PART B TI END

            //Other Tax Computations
            if (!blnNewTaxRegime && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text))
            {
                // The income heads have to add up to gross total income only under the old regime;
                // when blnNewTaxRegime is true this rule is skipped. Salary of 500000, house
                // property of -30000 and other income of 20000 require 490000.
                strMessage = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtGrossTotalIncome";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            // Total TDS must equal salary TDS plus non-salary TDS plus 26QC TDS. These are the
            // same three boxes that the schedule sheet totals below are compared with, so the
            // sheets and txtTDSPaid are tied together.
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strMessage = "Total TDS Paid should be equal to Schedule TDS.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            // Total tax payments must equal advance tax plus self-assessment tax. The same box is
            // compared later with the tax payment sheet total.
            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                strMessage = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strMessage = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Shedule TDS 16AB
            dblSec80GPercent = 0;
            // With an empty sheet intD is -1 and the loop does not run, but the sheet total of 0
            // is still compared with txtTotTaxDeductedFrmSal. A non-zero box with an empty sheet
            // therefore fails.
            intD = (short)(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
            for (intCtr1 = 0; intCtr1 <= intD; intCtr1 += 1)
            {
                // Employer TAN and name are checked only for blankness in this sheet, unlike the
                // 10-character TAN test used in the non-salary sheet.
                if (string.Compare(sprTDS16AB_Sheet1.Cells[intCtr1, 0].Text, string.Empty, false) == 0)
                {
                    strMessage = "TDS-Row(" + (intCtr1 + 1).ToString() + ")  --  TAN of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16AB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTDS16AB_Sheet1.Cells[intCtr1, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "TDS-Row(" + (intCtr1 + 1).ToString() + ")  --  Name of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16AB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Column 3 of each row feeds the salary TDS total; it is added whether or not the
                // row failed its blank checks.
                dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprTDS16AB_Sheet1.Cells[intCtr1, 3].Value);
            }
            // Exact comparison: rows of 12000 and 8000 require txtTotTaxDeductedFrmSal to read
            // 20000.
            if (dblSec80GPercent != Conversion.Val(txtTotTaxDeductedFrmSal.Text))
            {
                strMessage = "Schedule TDS1: Salary TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16AB";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Schedule TDS 16A
            dblSec80GPercent = 0;
            intD1 = (short)(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (intCtr2 = 0; intCtr2 <= intD1; intCtr2 += 1)
            {
                // The deductor TAN must be exactly 10 characters. A blank value has length 0 and
                // fails the same test, as does one of 9 or 11 characters.
                if (Strings.Len(sprTDS16A_Sheet1.Cells[intCtr2, 0].Text) != 10)
                {
                    strMessage = "TDS-Row(" + (intCtr2 + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTDS16A_Sheet1.Cells[intCtr2, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "TDS-Row(" + (intCtr2 + 1).ToString() + ")  --  Name of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Conversion.Val honours a leading minus sign, so an amount such as -500 in column
                // 2 is caught here.
                if (Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 2].Value) < 0)
                {
                    strMessage = "Non-salary TDS-Row(" + (intCtr2 + 1).ToString() + ")  --  Negative Amount no allowed";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTDS16A_Sheet1.Cells[intCtr2, 3].Text, "", false) == 0)
                {
                    // The suggested default year is the number formed by the first four characters
                    // of TPITRMod1.strAY, minus one. If those characters read N, the message shows
                    // N-1. Conversion.Val gives 0 for a non-numeric prefix, and the suggestion
                    // would then be -1.
                    strMessage = "TDS-Row(" + (intCtr2 + 1).ToString() + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Column 2 (amount subject to deduction) must be at least column 4 (tax deducted).
                // 10000 against 1000 passes, and 500 against 1000 fails.
                if (Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 2].Value) < Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 4].Value))
                {
                    strMessage = "TDS-Row(" + (intCtr2 + 1).ToString() + ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Tax deducted in column 4 and tax claimed this year in column 5 must match per
                // row. Column 5 is what feeds the total compared with txtTotAmtClaimed.
                if (Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 4].Value) != Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 5].Value))
                {
                    strMessage = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." + (intCtr2 + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprTDS16A_Sheet1.Cells[intCtr2, 5].Value);
            }
            // The claimed amounts from column 5 must add up exactly to txtTotAmtClaimed; an empty
            // sheet sums to 0.
            if (dblSec80GPercent != Conversion.Val(txtTotAmtClaimed.Text))
            {
                strMessage = "Schedule TDS2: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Schedule TDS 26QC
            dblSec80GPercent = 0;
            intD = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            for (intCtr1 = 0; intCtr1 <= intD; intCtr1 += 1)
            {
                // The tenant PAN in column 0 must be exactly 10 characters. Column 1 is not
                // checked, and the tenant name is read from column 2.
                if (Strings.Len(sprTDS26QC_Sheet1.Cells[intCtr1, 0].Text) != 10)
                {
                    strMessage = "TDS-Row(" + (intCtr1 + 1).ToString() + ")  --  PAN of Tenant should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTDS26QC_Sheet1.Cells[intCtr1, 2].Text, string.Empty, false) == 0)
                {
                    strMessage = "TDS-Row(" + (intCtr1 + 1).ToString() + ")  --  Name of Tenant should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // The amount in column 3 may not be negative; a blank cell reads as 0 and passes.
                if (Conversion.Val(sprTDS26QC_Sheet1.Cells[intCtr1, 3].Value) < 0)
                {
                    strMessage = "TDs from 26QC -Row(" + (intCtr1 + 1).ToString() + ")  --  Negative Amount no allowed";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // The year in column 4 is required, and the message suggests the same default year
                // derived from TPITRMod1.strAY as in the non-salary sheet.
                if (string.Compare(sprTDS26QC_Sheet1.Cells[intCtr1, 4].Text, "", false) == 0)
                {
                    strMessage = "TDS26QC - Row(" + (intCtr1 + 1).ToString()
                       + ")  --  Enter Financial Year in which TDS deducted.Default is."
                       + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // For 26QC the deducted amount is in column 5 and the claimed amount in column 6.
                // They must match per row, and column 6 feeds the total compared with txtTDS26QC.
                if (Conversion.Val(sprTDS26QC_Sheet1.Cells[intCtr1, 5].Value) != Conversion.Val(sprTDS26QC_Sheet1.Cells[intCtr1, 6].Value))
                {
                    strMessage = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." + (intCtr1 + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprTDS26QC_Sheet1.Cells[intCtr1, 6].Value);
            }
            if (dblSec80GPercent != Conversion.Val(txtTDS26QC.Text))
            {
                strMessage = "Schedule TDS3: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTDS16A";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Schedule TCS 
            intA = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
            // TCS rows need a 10-character TAN in column 0, a name in column 1 and a year in
            // column 3. No total for this sheet is compared with any box.
            for (intR = 0; intR <= intA; intR += 1)
            {
                if (Strings.Len(sprTCS_Sheet1.Cells[intR, 0].Text) != 10)
                {
                    strMessage = "TCS-Row(" + (intR + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTCS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTCS_Sheet1.Cells[intR, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "TCS-Row(" + (intR + 1).ToString() + ")  --  Name of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTCS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (Conversion.Val(sprTCS_Sheet1.Cells[intR, 2].Value) < Conversion.Val(sprTCS_Sheet1.Cells[intR, 2].Value))
                {
                    strMessage = "TCS-Row(" + (intR + 1).ToString() + ")  --  Amount which is subject to Tax Collection should not be less than the amount of the Tax Collected";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTCS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTCS_Sheet1.Cells[intR, 3].Text, string.Empty, false) == 0)
                {
                    strMessage = "TCS-Row(" + (intR + 1).ToString() + ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTCS";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }

            //Schedule TxPy
            dblIngoneAnotherPanSum = 0;
            intA1 = (short)(sprTxPayment_Sheet1.NonEmptyRowCount - 1);
            for (intR1 = 0; intR1 <= intA1; intR1 += 1)
            {
                // The BSR code in column 1 must be exactly 7 characters; blank fails the same
                // length test.
                if (Strings.Len(sprTxPayment_Sheet1.Cells[intR1, 1].Text) != 7)
                {   
                    strMessage = "Tax Payments-Row(" + (intR1 + 1).ToString() + ")  --  BSR Code should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(sprTxPayment_Sheet1.Cells[intR1, 2].Text, "", false) == 0)
                {
                    strMessage = "Tax Payments-Row(" + (intR1 + 1).ToString() + ")  --  Date of Credit should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // The date window rules apply only when column 2 parses as a date. An unparseable
                // date adds no window message, and a blank one is already reported just above.
                if (Information.IsDate(sprTxPayment_Sheet1.Cells[intR1, 2].Text))
                {
                    // Conversions.ToDate converts both the row text and the fixed cutoff string,
                    // so both go through the same conversion. Advance tax dated after the cutoff
                    // fails because DateTime.Compare returns a value greater than 0.
                    // Self-assessment tax dated before it fails on a value below 0. A payment
                    // dated exactly on the cutoff passes both rules.
                    if (string.Compare(sprTxPayment_Sheet1.Cells[intR1, 0].Text, "Advance Tax", false) == 0  
                        && DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[intR1, 2].Text.ToString()), Conversions.ToDate("31/03/2024"))  > 0)
                    {
                        strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(intR1 + 1) + " of Tax Paid.Adv Tax date of deposit should be between 01/04/2023 and 31/03/2024.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                    if (string.Compare(sprTxPayment_Sheet1.Cells[intR1, 0].Text, "SA Tax", false) == 0  
                        && DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[intR1, 2].Text.ToString())
                        , Conversions.ToDate("31/03/2024")) < 0)
                    {
                        strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(intR1 + 1) + " of Tax Paid. SA Tax date of deposit should be after 31/03/2024 for A.Y 2024-25";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
                // The challan serial number must be filled and at most 5 characters long; 12345
                // passes and 123456 fails.
                if (string.Compare(sprTxPayment_Sheet1.Cells[intR1, 3].Text, "", false) == 0 
                    || sprTxPayment_Sheet1.Cells[intR1, 3].Text.Length > 5)
                {
                    strMessage = "Tax Payments-Row(" + (intR1 + 1).ToString() + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Column 4 amounts add up into dblIngoneAnotherPanSum, which must equal
                // txtTotAdvTxAmt. Payments of 25000 and 15000 need a total of 40000.
                dblIngoneAnotherPanSum = dblIngoneAnotherPanSum + Conversion.Val(sprTxPayment_Sheet1.Cells[intR1, 4].Value);
            }
            if (Conversion.Val(txtTotAdvTxAmt.Text) != dblIngoneAnotherPanSum)
            {
                strMessage = "Tax Payments- Sheet total should be same as total.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprTxPayment";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }

            //Schedule 80GGA
            for (short i = 0; i <= (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                // Each of the first seven 80GGA columns is mandatory, and each blank cell adds a
                // separate message naming the row, so one empty row can add seven.
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: Select clause in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 1].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: enter Donee name in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 2].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: enter Address in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 3].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: enter city/Town/District in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 4].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: select state in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 5].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: Pin in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GGA_Sheet1.Cells[i, 6].Text, "", false) == 0)
                {
                    strMessage = "Schedule 80GGA: enter PAN in row no." + (i + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
            }

            //Schedule 80G
            for (intCtr1 = 0; intCtr1 <= spr80GA_Sheet1.NonEmptyRowCount - 1; intCtr1 += 1)
            {
                // The four 80G sheets spr80GA, spr80GB, spr80GC and spr80GD share one pattern.
                // Donee name, address, city, state, PIN and PAN in columns 0 to 5 must be filled,
                // cash in column 7 must not exceed 2000, and the donee PAN must differ from
                // txtVerificationPAN.
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 0].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 2].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 3].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 4].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GA_Sheet1.Cells[intCtr1, 5].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // ConditionalCompareObjectGreater compares the stored value in column 7 with 2000,
                // so 2000 passes and 2001 fails. This per-row test is separate from the total cash
                // test further down.
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[intCtr1, 7].Value, 2000, false))
                {
                    strMessage = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // The PAN comparison is exact and case-sensitive. When both the donee PAN and the
                // verification PAN are blank they compare equal, so a blank donee PAN raises this
                // message as well as the blank-PAN message.
                if (string.Compare(txtVerificationPAN.Text, spr80GA_Sheet1.Cells[intCtr1, 5].Text, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GA";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
            }

            //Schedule 80GB
            for (intCtr1 = 0; intCtr1 <= spr80GB_Sheet1.NonEmptyRowCount - 1; intCtr1 += 1)
            {
                // Same donee rules as the 100% sheet, but the cash test comes right after the name
                // test, so its message appears earlier for a row in this sheet.
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 0].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[intCtr1, 7].Value, 2000, false))
                {
                    strMessage = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 2].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 3].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 4].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GB_Sheet1.Cells[intCtr1, 5].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(txtVerificationPAN.Text, spr80GB_Sheet1.Cells[intCtr1, 5].Text, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GB";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
            }

            //Schedule 80GC
            for (intCtr1 = 0; intCtr1 <= spr80GC_Sheet1.NonEmptyRowCount - 1; intCtr1 += 1)
            {
                // The 80GC sheet repeats the donee rules and the 2000 cash limit per row, with the
                // same ordering as the 50% sheet.
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 0].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[intCtr1, 7].Value, 2000, false))
                {
                    strMessage = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 2].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 3].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 4].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GC_Sheet1.Cells[intCtr1, 5].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-100% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(txtVerificationPAN.Text, spr80GC_Sheet1.Cells[intCtr1, 5].Text, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GC";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
            }

            //Schedule 80GD
            for (intCtr1 = 0; intCtr1 <= spr80GD_Sheet1.NonEmptyRowCount - 1; intCtr1 += 1)
            {
                // The 80GD sheet repeats the same donee rules, again with the cash test second.
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 0].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[intCtr1, 7].Value, 2000, false))
                {
                    strMessage = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 1].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 2].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 3].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 4].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(spr80GD_Sheet1.Cells[intCtr1, 5].Text, string.Empty, false) == 0)
                {
                    strMessage = "80G-50% deductionsubject to qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (string.Compare(txtVerificationPAN.Text, spr80GD_Sheet1.Cells[intCtr1, 5].Text, false) == 0)
                {
                    strMessage = "80G-100% deduction without qualifying limit Row(" + (intCtr1 + 1).ToString() + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
            }

            //Schedule 80G
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000)
            {
                // Cash totals are checked apart from the per-row cash tests. Rows of 1500 and 1000
                // each pass on their own, but their total of 2500 fails here.
                strMessage = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GD";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            // The 80GGA cash total has the same inclusive limit: 2000 passes and 2001 fails.
            if (Conversion.Val(txt80GGACash.Text) > 2000)
            {
                strMessage = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "spr80GGA";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            // Resets the counters for the Chapter VIA rules. In the next loop dblSec80GPercent
            // collects only savings-account interest, and dblSum919Sum collects savings plus
            // deposit interest.
            shtRowCount = 0;
            dblSec80GPercent = 0;
            dblSum919Sum = 0;
            for (short intButtonCount = 0; intButtonCount <= (short)(sprOS_Sheet1.NonEmptyRowCount - 1); intButtonCount += 1)
            {
                // Items are matched on the exact displayed text in column 0. Savings interest goes
                // into both totals and deposit interest only into dblSum919Sum, so savings of 8000
                // and deposits of 30000 give 8000 and 38000.
                if (string.Compare(sprOS_Sheet1.Cells[intButtonCount, 0].Text, "Interest from Saving Account", false)  == 0)
                {
                    dblSec80GPercent = dblSec80GPercent + Conversion.Val(sprOS_Sheet1.Cells[intButtonCount, 2].Value);
                    dblSum919Sum = dblSum919Sum + Conversion.Val(sprOS_Sheet1.Cells[intButtonCount, 2].Value);
                }
                else
                    if (string.Compare(sprOS_Sheet1.Cells[intButtonCount, 0].Text, "Interest from Deposit(Bank/Post Office/Cooperative Society)", false) == 0)
                {
                    dblSum919Sum = dblSum919Sum + Conversion.Val(sprOS_Sheet1.Cells[intButtonCount, 2].Value);
                }
            }
            // Each deduction row gets the blank-section check and the 80D rules, then passes
            // through one else-if chain keyed on the section name in column 0, so at most one
            // later section rule applies to a row. Amounts in this loop are read from column 2.
            intD = (short)(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (intCtr1 = 0; intCtr1 <= intD; intCtr1 += 1)
            {
                if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "", false) == 0)
                {
                    strMessage = "Deduction Chapter VIA : Please select section in row no. " + (intCtr1 + 1).ToString();
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // For 80D the claimed amount may not exceed txtEligibleAmountOfDedn; an equal
                // amount passes.
                if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80D", false) == 0)
                {
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strMessage = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (int)(intCtr + 1);
                    }
                    // Because | binds tighter than &&, this reads as 'amount > 0 && (self flag
                    // blank | parents flag blank)'. A positive 80D amount fails when either senior
                    // citizen flag is blank, and a zero amount never fails.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > 0  
                        && string.Compare(cboSeniorCitizenFlag.Text, "", false) == 0
                        | string.Compare(cboParentsSeniorCitizenFlag.Text, "", false) == 0)
                    {
                        strMessage = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (int)(intCtr + 1);
                    }
                }
                if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80G", false) == 0)
                {
                    // The 80G amount may be lower than txtTotEligibleDonat80G but not higher; a
                    // claim of 0 never fails.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > Conversion.Val(txtTotEligibleDonat80G.Text) 
                        && Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > 0)
                    {
                        strMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 6;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (int)(intCtr + 1);
                    }
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80GGA", false) == 0)
                {
                    // Unlike 80G, the 80GGA amount must equal txt80GGAEligibleDon exactly, so a
                    // claim that is lower or higher both fail.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) != Conversion.Val(txt80GGAEligibleDon.Text))
                    {
                        strMessage = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (int)(intCtr + 1);
                    }
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80CCDEmployeeOrSE", false) == 0 
                    && Conversion.Val(txtSal.Text) * 0.10 + 10 < Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value))
                {
                    // The limit is 10% of salary plus 10. Salary of 600000 gives 60010, so 60010
                    // passes and 60011 fails. Because the limit is also part of the else-if
                    // condition, a row within the limit goes on down the chain, where no later
                    // section name can match it.
                    if (Conversion.Val(txtSal.Text) * 0.10 + 10 < Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value))
                    {
                        strMessage = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (int)(intCtr + 1);
                    }
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80CCDEmployer", false) == 0)
                {
                    // Central and State Government categories get 14% of salary plus 10, and every
                    // other category gets 10% plus 10. With a salary of 1000000 the limits are
                    // 140010 and 100010.
                    if (string.Compare(cboEmployerCategory.Text, "State Government : SGOV", false) == 0  
                        || string.Compare(cboEmployerCategory.Text, "Central Government : CGOV", false) == 0)
                    {
                        if (Conversion.Val(txtSal.Text) * 0.14 + 10 < Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value))
                        {
                            strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                            sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                            WriteErrorFile(intCtr, strMessage);
                            intCtr = (int)(intCtr + 1);
                        }
                    }
                    else
                        if (Conversion.Val(txtSal.Text) * 0.1 + 10 < Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value))
                        {
                            // Non-government categories fall here, including blank and 'Not
                            // Applicable : NA', and are held to the 10% limit.
                            strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                            sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                            WriteErrorFile(intCtr, strMessage);
                            intCtr = (int)(intCtr + 1);
                        }
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80CCG", false) == 0  
                    && Conversion.Val(txtGrossTotalIncome.Text) > 1200000)
                {
                    // 80CCG is refused whenever gross total income exceeds 1200000, whatever
                    // amount is claimed; at or below that income the row goes on to the remaining
                    // tests.
                    strMessage = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- ";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80TTA", false) == 0  
                    && Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > 0 
                    && dblSec80GPercent  == 0)
                {
                    // An 80TTA claim fails here only when savings interest from the other sources
                    // sheet totals zero. A row flagged here is not counted in shtRowCount, because
                    // the chain stops at this branch.
                    strMessage = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80TTB", false) == 0  
                    && Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > dblSum919Sum)
                {
                    // 80TTB may not exceed savings plus deposit interest: with 38000 of such
                    // interest, 40000 fails and 38000 passes. A row flagged here is likewise not
                    // counted.
                    strMessage = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80TTA", false) == 0 && Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > 0)
                {
                    // Rows reach these counting branches only when their own rule above did not
                    // fire and their amount is positive.
                    shtRowCount = (short)(shtRowCount + 1);
                }
                else
                    if (string.Compare(sprDeduction_Sheet1.Cells[intCtr1, 0].Text, "80TTB", false) == 0 && Conversion.Val(sprDeduction_Sheet1.Cells[intCtr1, 2].Value) > 0)
                {
                    shtRowCount = (short)(shtRowCount + 1);
                }
            }

            // Two or more counted rows raise one message. One 80TTA row of 10000 and one 80TTB row
            // of 20000, both within their interest totals, give a count of 2. Two 80TTA rows also
            // count as 2.
            if (shtRowCount >= 2)
            {
                strMessage = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident).";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }

            //Verification
            if (string.Compare(txtFullName.Text, string.Empty, false) == 0)
            {
                // The verification name, father's name, place and PAN are each required; only
                // blankness is tested.
                strMessage = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtFullName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            // Capacity must be non-empty and contain a hyphen, so a value typed without one fails
            // even though it is not blank.
            if (string.Compare(cboCapacity.Text, string.Empty, false)  == 0 || !cboCapacity.Text.Contains("-"))
            {
                strMessage = "Verification  --  Capacity of Authorised Person";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboCapacity";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            if (string.Compare(txtFatherName.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtFatherName";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            if (string.Compare(txtFormPlace.Text, string.Empty, false) == 0)
            {
                strMessage = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtFormPlace";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            // This PAN is also the one compared with each donee PAN in the 80G sheets.
            if (string.Compare(txtVerificationPAN.Text, string.Empty, false)  == 0)
            {
                strMessage = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }

            //Taxes Paid
            if (Conversion.Val(txtTotalIncome.Text) == 0 && Conversion.Val(txtTaxPayableIncome.Text) > 0)
            {
                // Fails when total income is zero yet tax payable on income is positive. Blank
                // total income reads as 0, so it also fails when tax is shown.
                strMessage = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (short)(intCtr + 1);
            }
            if (Conversion.Val(txtInterest234F.Text) > (10000))
            {
                // Only amounts above 10000 fail; 10000 itself passes.
                strMessage = "Tax Computation: Penalty u/s 234F should be less than 10000(Ten Thousand).";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtHPRent";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }
            if (Conversion.Val(txtTaxPayable.Text) > 0)
            {
                // Any positive balance in txtTaxPayable, even 1, adds this message.
                strMessage = "Tax determined as payable in the return has not been paid.";
                sprValidation_Sheet1.Cells[intCtr, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCtr, 1].Tag = "txtTaxPayable";
                WriteErrorFile(intCtr, strMessage);
                intCtr = (int)(intCtr + 1);
            }

            //Exempt Income
            for (short i = 0; i <= (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                // Each exempt income row gets a blank-nature check on column 0. The amount limits
                // below compare column 2 and select the rule by the stored value of column 0.
                if (string.Compare(sprExemptIncome_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    strMessage = "Exempt Income: Select Nature of Income in Exempt income";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // Operators.AndObject combines the object comparison with the bool, and
                // Conversions.ToBoolean turns the result back into a bool. The bound is strictly
                // greater than 5001, so 5001 passes and 5002 fails.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false),
                     Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value) > 5001)))
                {
                    strMessage = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // The 10(34) bound is strictly greater than 1000001, so 1000001 passes and 1000002
                // fails. Only the amount of each single row is tested.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(34)", false),
                    Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value) > 1000001)))
                {
                    strMessage = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                // Both 10(10B) provisos cap a single row at 500000: 500000 passes and 500001
                // fails.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(10B)(i)", false),
                    Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value) > 500000)))
                {
                    strMessage = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(10B)(ii)", false),
                    Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value) > 500000)))
                {
                    strMessage = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (int)(intCtr + 1);
                }
            }

            // CONDITION FOR NEW TAX REGIME
            if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                // The rules in this block run only when the regime combo says 'Yes', whatever
                // blnNewTaxRegime holds. The single | evaluates both sides, and a positive
                // entertainment allowance or a positive professional tax fails the rule.
                if (Conversion.Val(txtSal16iiDed.Text) > 0 
                    | Conversion.Val(txtSal16iiiDed.Text) > 0)
                {
                    strMessage = "If opted New Tax Regime then Professional Tax and Entertainment allowance not allowable.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }

                // Uses the member i again. A 10(14)(ii)(115BAC) allowance above 38400 fails, so
                // 38400 passes.
                for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)(115BAC)", false),
                        Conversion.Val((sprSalAllowance_Sheet1.Cells[i, 2].Value)) > 38400)))
                    {
                        strMessage = "If opted New Tax Regime then Exempt allowance under Section 10(14)(ii) - Transport allowance granted to certain physically handicapped assessee should not exceed Rs 38,400.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }

                    // The codes 10(5), 10(13A), 10(14)(i) and 10(14)(ii) fail at any amount, even
                    // zero, because no amount is tested. Each matching row adds one message.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(5)", false),
                        Operators.CompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(13A)", false)), Operators.CompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(i)", false)),
                        Operators.CompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)", false))))
                    {
                        strMessage = "If opted New Tax Regime then exemption u/s 10(5) / 10(13A) / 10(14)(i) / 10(14)(ii) not allowable.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
                // Interest on borrowed capital is refused when the property type is
                // 'Self-Occupied' or blank; with 'Let Out' it passes.
                if (Conversion.Val(txtHpInterest.Text) > 0  
                    && (string.Compare(cboHPType.Text, "Self-Occupied", false)  == 0 || string.Compare(cboHPType.Text, "", false)  == 0))
                {
                    strMessage = "If opted New Tax Regime then Interest on borrowed capital not allowable for Self-Occupied property.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                if (cboReturnCode.Text.StartsWith("12") && string.Compare(cboNewTaxRegime.Text, "No", false) == 0)
                {
                    strMessage = "Old Tax Regime not applicable if Return filing after due date.";
                    sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCtr, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intCtr, strMessage);
                    intCtr = (short)(intCtr + 1);
                }
                // Each exempt income row with code 10(17) fails under the new regime and adds its
                // own message, tagged with sprDeduction as the control.
                for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    if (string.Compare(sprExemptIncome_Sheet1.Cells[i, 0].Text, "10(17)", false) == 0)
                    {
                        strMessage = "Exempt Income- In case of New Tax Regime exemption u/s 10(17) not allowable.";
                        sprValidation_Sheet1.Cells[intCtr, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCtr, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCtr, strMessage);
                        intCtr = (short)(intCtr + 1);
                    }
                }
            }

            // Pass or fail is decided by the validation sheet's non-empty row count; intCtr is not
            // consulted.
            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                blnFlag = false;
            }

            // The non-short-circuit & evaluates both comparisons. With intButton 0, a clean run
            // shows a confirmation and then calls ComputationDetails.
            if (blnFlag == true & intButton == 0)
            {
                Interaction.MsgBox("Data Validation Successfully.");
                ComputationDetails();

            }
            else
                if (blnFlag == false & intButton == 1)
            {
                // With intButton 1 and errors, the user is told the JSON file already exists at
                // filePath, and tab index 8 is selected.
                Interaction.MsgBox("Json file Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                ITRTab.SelectTab(8);
            }
            else
                    if (blnFlag == true & intButton == 1)
            {
                // A clean run with intButton 1 reports success, passes the ITR type '1' and
                // filePath to JsonValidationSW.ITRSelection, calls ComputationDetails, and then
                // chooses the closing message from txtTaxPayable.
                MessageBox.Show("Json file Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
                JsonValidationSW objJSON = new JsonValidationSW();
                objJSON.ITRSelection("1", filePath);
                ComputationDetails();
                // A positive payable amount still counts as a valid file here but adds a critical
                // reminder about payment details; otherwise an information message is shown.
                if (Conversion.Val(txtTaxPayable.Text) > 0)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not.\r\nPlease confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
                }
                else
                {
                    Interaction.MsgBox("Valid Json File Genarated.\r\n It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
                }

                // blnNonAck is a form member. When it is false, the acknowledgement handler is
                // called directly with a null sender and null arguments, and the background worker
                // bw is then started. RunWorkerAsync throws InvalidOperationException if bw is
                // still busy, so two runs must not overlap.
                if (blnNonAck == false)
                {
                    PicNonEReturnAckno_Click(null, null);
                    bw.RunWorkerAsync();
                }
            }
            else
            {
                // Reached for a failed run with intButton 0, and for any intButton value other
                // than 0 or 1 whether or not errors were found. It only selects tab index 8.
                ITRTab.SelectTab(8);
            }
        }
    }
}
