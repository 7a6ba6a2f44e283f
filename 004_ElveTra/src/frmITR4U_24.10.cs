/*
 * Checks an updated ITR-4 return entered on this form and lists every rule that fails in the
 * sprValidation grid. Each check reads text boxes, combo boxes or spreadsheet grids directly. On
 * failure it tags the next free grid row, passes that row and a message to WriteErrorFile, and
 * advances one shared row counter. Checks run in a fixed order, so messages appear in that order.
 * After the last check, the grid's contents and the intButton argument decide the outcome: a
 * validate-only result, or a post-generation result that runs JsonValidationSW and may start
 * acknowledgement generation.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using BriteRex.API21;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        /// <summary>
        /// Runs every check in one pass and does not stop at the first failure, so one call can
        /// list many messages. With intButton 0 and no failure it shows a success box and runs
        /// ComputationDetails. With intButton 1 it reports either a failed or a successful JSON
        /// generation. With intButton 0 and at least one failure, or with any other intButton
        /// value, it only leaves the filled grid behind. It reads the fields blnNewTaxRegime,
        /// blnNonAck and filePath and the first row of dtAssesseeInfo, which must exist before the
        /// call.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            // Reused for every message. It is overwritten just before each WriteErrorFile call, so
            // no text carries over from one check to the next.
            string ValidationMsg;
            // H is the next free row of the validation grid. Every failed check follows the same
            // three steps: set both tags on row H, call WriteErrorFile(H, message), then add one
            // to H. A new check that skipped the increment would let the next failure overwrite
            // its row.
            int H;
            // Starts true and turns false only once, after all checks, when the grid reports any
            // non-empty row. None of the individual checks touch it.
            bool blnJson = true;

            // Clear Validation Grid Sheet
            sprValidation.Sheets[0].ClearRange(0, 0, sprValidation.Sheets[0].RowCount - 1, sprValidation.Sheets[0].ColumnCount, false);
            // The grid is cleared just above, then given 50 rows and 2 columns before any message
            // is written. In every row written below, column 0's tag holds an integer and column
            // 1's tag holds the name of the related control or grid as text.
            sprValidation.Sheets[0].RowCount = 50;
            sprValidation.Sheets[0].ColumnCount = 2;
            // Counting restarts at row 0 so the first message of this run lands at the top of the
            // freshly cleared grid.
            H = 0;

            // Any value other than the exact text "No" shows this message box. It adds no grid row
            // and does not end the method, so the checks below still run and the final outcome is
            // unaffected.
            if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() != "No")
            {
                MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.");
            }

            // Fails when the new-regime answer is exactly "Yes" while the opted-out answer begins
            // with "Yes", because the two answers contradict each other. The non-short-circuit &
            // evaluates both sides, which does no harm here since both sides only read text.
            if (cboNewTaxRegime.Text == "Yes" & cboOutNewTax.Text.StartsWith("Yes"))
            {
                ValidationMsg = "PERSONAL INFORMATION : If Selected opted New Tax regime 'YES' then select Opted out New Tax Regime 'No' ";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                // Column 1's tag names the control related to the message, here the new-regime
                // combo box, as a plain string.
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Check ITR-U Details
            if (txtITRUAdhaarNo.Text != "" && Strings.Len(txtITRUAdhaarNo.Text) != 12)
            {
                // An empty Aadhaar box passes. Otherwise Strings.Len must equal 12. Only the
                // length is tested, so twelve letters pass and an eleven-digit number fails.
                ValidationMsg = "ITR-U Gen: Personal Information  --  please enter the 12 digit valid Aadhar No.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 9;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtITRUAdhaarNo";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Only a blank selection fails; any chosen item passes.
            if (cboITRUTaxReturn.Text == "")
            {
                ValidationMsg = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 9;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboITRUTaxReturn";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Fails when the reasons grid holds no data at all. In that case the per-row reasons
            // loop below runs zero times.
            if (sprITRUReasons.Sheets[0].NonEmptyRowCount == 0)
            {
                ValidationMsg = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 9;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprITRUReasons";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboITRUpdatingInc.Text == "")
            {
                ValidationMsg = "ITR-U Gen: Please select Option in  Sr.No.9.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 9;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboITRUpdatingInc";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            double totalGstSale;
            totalGstSale = 0;

            // Reads each reason row from 0 to NonEmptyRowCount - 1. Each qualifying row adds its
            // own message, so the same text can appear several times.
            for (int i = 0; i <= sprITRUReasons.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // A row fails when its text is not "Others", its value compares equal to 5 or 6,
                // and the tax-credit answer is blank. Operators.ConditionalCompareObjectEqual
                // converts before comparing, so a cell holding the number 5 and a cell holding
                // text that converts to 5 both match.
                if ((sprITRUReasons.Sheets[0].Cells[i, 0].Text != "Others") && (Operators.ConditionalCompareObjectEqual(sprITRUReasons.Sheets[0].Cells[i, 0].Value, 5, false) | Operators.ConditionalCompareObjectEqual(sprITRUReasons.Sheets[0].Cells[i, 0].Value, 6, false)) && (cboITRUTaxcredit.Text == ""))
                {
                    ValidationMsg = "ITR-U Gen: Please select Yes/No in SrNo. 12.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 9;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprITRUReasons";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Conversion.Val reads the leading number of the text and returns 0 for empty or
            // non-numeric text, so a blank box never triggers this check. With Sr.No 5 answered
            // "No", any positive total income from the last valid return fails, for example 1500.
            if (cboITRUAssyr.Text == "No" & Conversion.Val(txtITRUtotInconLastValidRet.Text) > 0)

            {
                ValidationMsg = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 10;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboITRUAssyr";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboITRUAssyr.Text == "No" & Conversion.Val(txtITRUtotInconLastValidRet.Text) > 0)
            {
                ValidationMsg = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 10;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboITRUAssyr";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // If Amount Payable <> Tax Determined as Payable in Return then throw Error
            if (Conversion.Val(txtITRUAmtPayable.Text) != Conversion.Val(txtTaxPayable.Text))
            {
                // Both sides go through Conversion.Val, which stops at the first non-numeric
                // character, so "1,000" reads as 1 and does not equal "1000". Any difference, even
                // a fraction, adds a message that quotes both original texts.
                ValidationMsg = "ITR-U PartB-ATI: SrNo 3 Amount Payable Rs." + txtITRUAmtPayable.Text + " Should be same as Part-B TI Tax Payable Rs. " + txtTaxPayable.Text;
                sprValidation.Sheets[0].Cells[H, 0].Tag = 10;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtITRUAmtPayable";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Tax Due > 0 then Throw Error
            if (Conversion.Val(txtITRUTaxDue.Text) > 0)

            {
                // Any positive remaining tax due fails, even a single rupee. Zero or a negative
                // value passes.
                ValidationMsg = "ITR-U PartB ATI:Tax determined as payable in the return has not been paid.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 10;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtITRUTaxDue";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (!cboReturnCode.Text.StartsWith("21"))
            {
                // This check and the next one cannot both fail in one run. This one needs a code
                // without the "21" prefix, and the next one needs a code with it.
                ValidationMsg = "Please select return filing code 21-139(8A) for Updated Return.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboReturnCode";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // With a "21" code, an explicit "No" for the new regime fails. A blank regime answer
            // does not trip this check.
            if (cboReturnCode.Text.StartsWith("21") & cboNewTaxRegime.Text == "No")
            {
                ValidationMsg = "Old Tax Regime not applicable if Return filing after due date.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboReturnCode";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }
            // If Employment Category is NA then Salary Income not allowed
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0)
            {
                // Fails when the employer category is exactly "Not Applicable : NA" and the three
                // salary boxes add up to more than zero. For example, 300000 in txtSal with the
                // other two boxes blank sums to 300000 and fails.
                ValidationMsg = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Rows are read up to NonEmptyRowCount - 1 and each row is checked on its own. A row
            // missing all three values therefore adds three messages, each naming the same row.
            for (i = 0; i <= spr80GGC.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80GGC.Sheets[0].Cells[i, 0].Text == "")
                {
                    // Row numbers shown to the user are i + 1, so grid row 0 is reported as row
                    // no.1. The same numbering is used in every per-row message below.
                    ValidationMsg = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GGC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GGC.Sheets[0].Cells[i, 5].Text == "")
                {
                    ValidationMsg = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GGC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GGC.Sheets[0].Cells[i, 6].Text == "")
                {
                    // Only an empty cell fails here; the length of the text is not measured.
                    ValidationMsg = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GGC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // In each 80DD row, columns 0 and 2 must be non-empty and column 3 must be exactly 10
            // characters. Columns 4 and 6 are optional, but when present they must be 12 and 15
            // characters. Column 5 must parse as a date.
            for (i = 0; i <= spr80DD.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80DD.Sheets[0].Cells[i, 0].Text == "")
                {
                    ValidationMsg = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80DD.Sheets[0].Cells[i, 2].Text == "")
                {
                    ValidationMsg = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // An empty cell already has length 0, so the length test alone would catch it. A
                // PAN of 9 or 11 characters fails.
                if (spr80DD.Sheets[0].Cells[i, 3].Text == "" | Strings.Len(spr80DD.Sheets[0].Cells[i, 3].Text) != 10)
                {
                    ValidationMsg = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // A blank Aadhaar cell passes. Only a non-empty cell whose length is not 12 fails.
                if (spr80DD.Sheets[0].Cells[i, 4].Text != "" & Strings.Len(spr80DD.Sheets[0].Cells[i, 4].Text) != 12)
                {
                    ValidationMsg = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Information.IsDate decides whether the text parses as a date, so an empty cell
                // fails here as well.
                if (Information.IsDate(spr80DD.Sheets[0].Cells[i, 5].Text) == false)
                {
                    ValidationMsg = "Schedule 80DD:Please enter the Date at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // A blank acknowledgement number passes. Any non-empty value that is not exactly
                // 15 characters fails.
                if (spr80DD.Sheets[0].Cells[i, 6].Text != "" & Strings.Len(spr80DD.Sheets[0].Cells[i, 6].Text) != 15)
                {
                    ValidationMsg = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80DD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // 80U rows follow the 80DD pattern on fewer columns: column 0 must be non-empty,
            // column 2 must parse as a date, and column 3 is optional but must be 15 characters
            // when filled.
            for (i = 0; i <= spr80U.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80U.Sheets[0].Cells[i, 0].Text == "")
                {
                    ValidationMsg = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80U";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (Information.IsDate(spr80U.Sheets[0].Cells[i, 2].Text) == false)
                {
                    ValidationMsg = "Schedule 80U:Please enter the Date at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80U";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80U.Sheets[0].Cells[i, 3].Text != "" & Strings.Len(spr80U.Sheets[0].Cells[i, 3].Text) != 15)
                {
                    ValidationMsg = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80U";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Only values above 2000 fail, so exactly 2000 passes. This message's column 1 tag
            // names spr80U.
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000)
            {
                ValidationMsg = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80U";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }


            // If Return not Firm then check New Tax Scheme
            if (cboStatus.Text.StartsWith("Firm") == false)
            {
                // The surrounding block runs only when the status text does not start with "Firm".
                // Here a return code beginning with "12", combined with "No" for the new regime,
                // fails.
                if (cboReturnCode.Text.StartsWith("12") & cboNewTaxRegime.Text == "No")
                {
                    ValidationMsg = "PERSONAL INFORMATION : Old Tax Regime not applicable if Return filing after due date.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Fails when both regime answers are exactly "No". A blank answer in either box
                // does not trip it and is caught by the blank checks that follow.
                if (cboNewTaxRegime.Text == "No" & cboOutNewTax.Text == "No")
                {
                    ValidationMsg = "PERSONAL INFORMATION : If opted old tax regime then fill form 10IEA details in ITR.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Check New Tax Regime Validation
                if (cboNewTaxRegime.Text == "")
                {
                    ValidationMsg = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (cboOutNewTax.Text == "")
                {
                    // A blank opted-out answer fails even though the message mentions a default of
                    // 'No'. No value is filled in automatically.
                    ValidationMsg = "PERSONAL INFORMATION : Have you exercised the option u/s 115BAC(6) of Opting out of new tax regime? (default is 'No')?";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // blnNewTaxRegime is a form field set outside this method. This check and the next
                // compare it with the regime chosen on the form. A blank answer matches neither
                // "Yes" nor "No", so it can only trip the earlier blank check.
                if (cboNewTaxRegime.Text == "Yes" & blnNewTaxRegime == false)
                {
                    ValidationMsg = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (cboNewTaxRegime.Text == "No" & blnNewTaxRegime == true)
                {
                    ValidationMsg = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Fails when the opted-out answer contains "Yes" and either the acknowledgement
                // number is blank after trimming or the date box does not parse as a date. The
                // parentheses make | apply only to the two Form 10-IEA tests.
                if (cboOutNewTax.Text.Contains("Yes") && (Strings.Trim(txtForm10IEAAckNo.Text) == "" | Information.IsDate(mskForm10IEADate.Text) == false))
                {
                    ValidationMsg = "PERSONAL INFORMATION : If opted old tax regime then please furnish date of filing and Acknowledgement number of form 10-IEA. ";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "mskForm10IEADate";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // A business income of 0 fails, and so does a blank box, because Conversion.Val
            // returns 0 for it. This is the only check in the method that also colours its grid
            // row red, and it does so before WriteErrorFile writes to that row.
            if (Conversion.Val(txtBusinessIncome.Text) == 0)
            {
                ValidationMsg = "Income and Deduction  -- You are Showing Business Income Zero in this return.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtBusinessIncome";
                sprValidation.Sheets[0].Rows[H].BackColor = Color.Red;
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Fails when the capacity is blank or contains no hyphen. A value such as "K-Karta"
            // passes and "Karta" fails.
            if (cboCapacity.Text == "" | !cboCapacity.Text.Contains("-"))
            {
                ValidationMsg = "Verfication: Please select Capacity in Verification.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboCapacity";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // For status exactly "HUF", only "K-Karta" passes. For every other status the capacity
            // is not compared here.
            if (cboCapacity.Text != "K-Karta" & cboStatus.Text == "HUF")
            {
                ValidationMsg = "Verfication: Please select Capacity as 'K-Karta' in Verification.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboCapacity";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Only the length is limited, so an empty first name passes. The first-name and
            // middle-name failures both put txtLastName in column 1's tag.
            if (txtFirstName.Text.Length > 25)
            {
                ValidationMsg = "PartA Personal Information -  First name upto 25 character only.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtLastName";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtMiddleName.Text.Length > 25)
            {
                ValidationMsg = "PartA Personal Information -  Middle name upto 25 character only.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtLastName";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Unlike the first and middle names, the last name must also be non-empty. A last name
            // of 76 or more characters fails.
            if (txtLastName.Text == "" | txtLastName.Text.Length > 75)
            {
                ValidationMsg = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtLastName";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtPAN.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  PAN should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtPAN";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // The three required address lines each fail when blank or longer than 50 characters,
            // so 50 characters exactly is allowed.
            if (txtAddress1.Text == "" | txtAddress1.Text.Length > 50)
            {
                ValidationMsg = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress1";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtAddress4.Text == "" | txtAddress4.Text.Length > 50)
            {
                ValidationMsg = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress4";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtCity.Text == "" | txtCity.Text.Length > 50)
            {
                ValidationMsg = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtCity";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }


            // Shared.IsValidText is called only for non-empty text, because && stops early. A
            // blank txtAddress1 therefore gets only the blank message above, not a second one. The
            // next three address lines repeat this pattern.
            if (txtAddress1.Text != "" && Shared.IsValidText(txtAddress1.Text) == false)
            {
                ValidationMsg = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress1";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // txtAddress2 and txtAddress3 have no blank check, so leaving them empty is allowed.
            // Only their content is tested when present.
            if (txtAddress2.Text != "" && Shared.IsValidText(txtAddress2.Text) == false)
            {
                ValidationMsg = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress2";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtAddress3.Text != "" && Shared.IsValidText(txtAddress3.Text) == false)
            {
                ValidationMsg = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress3";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtAddress4.Text != "" && Shared.IsValidText(txtAddress4.Text) == false)
            {
                ValidationMsg = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAddress4";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // This check and the four after it test only for an exactly empty string. Text
            // consisting of spaces passes.
            if (cboState.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  State should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboState";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboCountry.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  Country should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboCountry";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtPIN.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  PIN should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtPIN";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtMobileNo1.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  Mobile No. should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtMobileNo1";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtEmail.Text == string.Empty)
            {
                ValidationMsg = "PartA Personal Information  --  Email-id should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtEmail";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Only more than 15 characters fails. An empty acknowledgement number passes here; it
            // is required separately for the revised-return code further down.
            if (Strings.Len(txtAcknowNo.Text) > 15)
            {
                ValidationMsg = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character";
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAcknowNo";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Strings.UCase makes the country comparison ignore case, so "india" counts as India.
            // For every other country text, the zip code must be exactly 8 characters long.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & Strings.Len(txtZipCode.Text) != 8)
            {
                ValidationMsg = "Part A Personal Information  --  Enter 8 digit zip code .";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtZipCode";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Fails for an empty box or for any text that Information.IsDate cannot parse as a
            // date.
            if (Information.IsDate(mskDOB.Text) == false)
            {
                ValidationMsg = "PartA Personal Information  --  Date of Birth should not be valid date";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "mskDOB";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Check Representative Details
            if (cboAsseseeRepFlg.Text == "Yes")
            {
                // These four checks run only when the representative flag is exactly "Yes". Any
                // other answer skips them all.
                if (txtReprName.Text == "")
                {
                    ValidationMsg = "FILING STATUS : Name of representative should not be blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtReprName";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (txtReprAddress.Text == "")
                {
                    ValidationMsg = "FILING STATUS : Address of representative should not be blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtReprAddress";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (cboRepCapacity.Text == "")
                {
                    // This message also puts txtReprAddress in column 1's tag, so it and the
                    // address message name the same control.
                    ValidationMsg = "FILING STATUS : Capacity of representative should not be blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtReprAddress";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Validate PAN of Representative
                if (TPITRMod1.ValidatePAN(mskReprPAN.Text) == false & mskReprPAN.Text != "")
                {
                    // The non-short-circuit & calls TPITRMod1.ValidatePAN even for an empty box. A
                    // blank PAN still never fails, because the second operand is then false. Only
                    // a non-blank PAN that ValidatePAN rejects adds this message.
                    ValidationMsg = "FILING STATUS : Please Check the PAN of Representative";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "mskReprPAN";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            if (cboEmployerCategory.Text == string.Empty)
            {
                ValidationMsg = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal16iiiDed.Text) > 0)
            {
                // A professional tax above zero together with the category "Not Applicable : NA"
                // fails. Any other category, or a zero amount, passes.
                ValidationMsg = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboSevenProvo.Text == "")
            {
                // Only a blank answer fails. Both "Yes" and "No" pass without further checks.
                ValidationMsg = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboSevenProvo";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // The nested checks run only when the electricity answer is exactly "Yes". Inside this
            // block the blank test can therefore only react to a blank deposit answer or a blank
            // travel answer.
            if (cboElectric.Text == "Yes")
            {
                if (cboDiposited1Crore.Text == "" | cboTravelExpenses.Text == "" | cboElectric.Text == "")
                {
                    ValidationMsg = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboElectric";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Each "Yes" answer needs its amount at or above the threshold written in the
                // code: 10000000 for deposits, 200000 for foreign travel and 100000 for
                // electricity. For example, a deposit answer of "Yes" with 9500000 entered fails,
                // while 10000000 passes.
                if (cboDiposited1Crore.Text == "Yes" & Conversion.Val(txtDiposited1Crore.Text) < 10000000)
                {
                    ValidationMsg = "General Info - deposited amount exceeding Rs. 1 crore.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboElectric";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (cboTravelExpenses.Text == "Yes" & Conversion.Val(txtTravelExpenses.Text) < 200000)
                {
                    ValidationMsg = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (cboElectric.Text == "Yes" & Conversion.Val(txtElectric.Text) < 100000)
                {
                    ValidationMsg = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtElectric";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            if (cboStatus.Text == string.Empty)
            {
                // Only an exactly empty status fails. The status text is compared in several other
                // checks, such as "HUF", "Individual" and the "Firm" prefix.
                ValidationMsg = "PartA Personal Information  --  Status should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboStatus";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Runs only for the exact text "17-Revised Return-139(5)". That return code then
            // requires both the original acknowledgement number, after trimming, and an original
            // filing date that parses.
            if (cboReturnCode.Text == "17-Revised Return-139(5)")
            {
                if (Strings.Trim(txtAcknowNo.Text) == "")
                {
                    ValidationMsg = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (Information.IsDate(txtRetDate.Text) == false)
                {
                    ValidationMsg = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtRetDate";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            if (cboReturnCode.Text == string.Empty)
            {
                // Only an exactly empty return code fails. The code text also steers several other
                // checks through its "12", "17" and "21" values.
                ValidationMsg = "PartA Filling Status  --  Return File Section should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboReturnCode";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboReturnType.Text == string.Empty)
            {
                ValidationMsg = "PartA Filling Status  --  Return Type should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboReturnType";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (cboReturnType.Text == "Original" & cboReturnCode.Text == "17-Revised 139(5)")
            {
                // Fails only for the return type "Original" together with the exact code text
                // "17-Revised 139(5)". Any other pairing passes.
                ValidationMsg = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 0;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "cboReturnType";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Each 44AE vehicle row needs a registration number of 1 to 10 characters in column 0
            // and a vehicle type in column 1.
            for (int i = 0; i <= spr44AE.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr44AE.Sheets[0].Cells[i, 0].Text == "" | spr44AE.Sheets[0].Cells[i, 0].Text.Length > 10)
                {
                    ValidationMsg = "Schedule BP : Enter Vehicle Registration No. upto 10 Character.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr44AE";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr44AE.Sheets[0].Cells[i, 1].Text == "")
                {
                    ValidationMsg = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr44AE";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // When column 2 exceeds 12, the amount in column 4 must be at least column 2 ×
                // column 3 × 1000. For example, 15 in column 2 and 10 in column 3 give 150000, so
                // 140000 in column 4 fails and 150000 passes. A column 2 value of 12 or less skips
                // the test.
                if (Conversion.Val(spr44AE.Sheets[0].Cells[i, 2].Value) > 12 & Conversion.Val(spr44AE.Sheets[0].Cells[i, 4].Value) < Conversion.Val(Conversion.Val(spr44AE.Sheets[0].Cells[i, 2].Value) * Conversion.Val(spr44AE.Sheets[0].Cells[i, 3].Value) * 1000))
                {
                    ValidationMsg = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr44AE";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // One is subtracted before comparing, so this check fires only when the vehicle grid
            // has 12 or more non-empty rows.
            if (spr44AE.Sheets[0].NonEmptyRowCount - 1 > 10)
            {
                ValidationMsg = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "spr44AE";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Interest and dividend income from Other Sources
            double OsTotSavingDeposit, totDivAmt, totInterest;
            // OsTotSavingDeposit first sums savings-account interest for the 80TTA branch. It is
            // later reset to zero twice and reused for a different total in the 89A checks.
            OsTotSavingDeposit = 0;
            // totInterest sums savings and deposit interest. It is the ceiling for any 80TTB claim
            // in the deduction loop.
            totInterest = 0;
            totDivAmt = 0;
            // Count80TTA counts deduction rows that claim a positive 80TTA or 80TTB amount and get
            // past the earlier branches of the else-if chain. Two or more counted rows add one
            // message after the loop.
            short Count80TTA;
            Count80TTA = 0;

            // The two interest kinds are matched by their display text, while dividends are
            // matched by the cell value "DIV". A dividend row is therefore recognised by that
            // value whatever text it shows.
            for (int i = 0; i <= sprOS.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (sprOS.Sheets[0].Cells[i, 0].Text == "Interest from Saving Account")
                {
                    // Total Int from S/B A/c for use in Validation
                    OsTotSavingDeposit = OsTotSavingDeposit + Conversion.Val(sprOS.Sheets[0].Cells[i, 2].Value);
                    // Total of All Int from S/B & Other Then SB for use in Validation Checking with Schedule OS
                    totInterest = totInterest + Conversion.Val(sprOS.Sheets[0].Cells[i, 2].Value);
                }
                else if (sprOS.Sheets[0].Cells[i, 0].Text == "Interest from Deposit(Bank/Post Office/Cooperative Society)")
                {
                    // Total of All Int from S/B & Other Then SB for use in Validation Checking
                    totInterest = totInterest + Conversion.Val(sprOS.Sheets[0].Cells[i, 2].Value);
                }
                else if (Operators.ConditionalCompareObjectEqual(sprOS.Sheets[0].Cells[i, 0].Value, "DIV", false) && Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 1].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 2].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 3].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 4].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[0, 5].Value) != Conversion.Val(sprOS.Sheets[0].Cells[i, 2].Value))
                {
                    // The dividend amount in column 2 must equal the sum of columns 1 to 5 of row
                    // 0 of sprOSAccruDtls. For example, quarterly figures of 1000, 2000, 0, 0 and
                    // 500 sum to 3500, so a dividend of 4000 fails. Every DIV row is compared with
                    // that same row-0 sum.
                    ValidationMsg = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprOS";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Each deduction row is read once. The 80G test and the chain of else-if branches
            // after it form one if/else-if statement, so a row takes at most one of those
            // branches. The 80D and blank-code tests above it are separate.
            for (int i = 0; i <= sprDeduction.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (sprDeduction.Sheets[0].Cells[i, 0].Text == "")
                {
                    // A row with no section code gets this message and then continues through the
                    // remaining tests, where the empty code matches none of the named sections.
                    ValidationMsg = "Chapter VIA Deduction : Select Section code in row no. " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80D")
                {
                    // Check Amount in Shedule 80D Section
                    if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        // Fails only when the Chapter VI-A 80D amount exceeds the eligible amount
                        // in txtEligibleAmountOfDedn. A claim equal to or below it passes.
                        ValidationMsg = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    // Check Senior CitiZen Flg in case of 80D in Deduction Section
                    if (Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0 && cboSeniorCitizenFlag.Text == "" | cboParentsSeniorCitizenFlag.Text == "")
                    {
                        // C# evaluates | before &&, so this fails when the 80D amount is positive
                        // and either senior-citizen answer is blank. A zero amount skips the check
                        // entirely.
                        ValidationMsg = "Schedule 80D : Please select Yes/No.";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "cboParentsSeniorCitizenFlag";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }

                // 80G rows are handled only by this branch. Rows of every other section fall
                // through to the else-if chain below.
                if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80G")
                {
                    // Check 80G in Deduction Section
                    if (Operators.ConditionalCompareObjectNotEqual(sprDeduction.Sheets[0].Cells[i, 2].Value, Conversion.Val(txtTotEligibleDonat80G.Text), false))
                    {
                        // Operators.ConditionalCompareObjectNotEqual compares the cell's value
                        // with the number read from txtTotEligibleDonat80G, so any difference
                        // fails, whether the claim is larger or smaller.
                        ValidationMsg = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }
                else if (cboReturnCode.Text == "12-After due date-139(4)")
                {
                    // If return filed after Due Date
                    if (TPITRMod1.BeforeDueDateSction(sprDeduction.Sheets[0].Cells[i, 0].Text) == true)
                    {
                        // For every non-80G row, a return code of exactly "12-After due
                        // date-139(4)" sends the row here, and TPITRMod1.BeforeDueDateSction
                        // decides from the section text whether it fails. Because this is an
                        // else-if, such returns never reach the 80TTA, 80TTB and 80CCD branches or
                        // the Count80TTA increments below.
                        ValidationMsg = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date.";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80TTA" & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0 & OsTotSavingDeposit == 0)
                {
                    // An 80TTA row with a positive amount fails when no savings-account interest
                    // was summed above. A row with savings interest present skips this branch and
                    // may be counted further down.
                    ValidationMsg = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80TTB" & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > totInterest)
                {
                    // An 80TTB claim larger than the combined savings and deposit interest fails,
                    // for example 60000 claimed against 45000 of interest. A positive claim within
                    // the interest is counted further down instead.
                    ValidationMsg = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80CCDEmployeeOrSE" & Conversion.Val(txtSal.Text) * 0.1 + 10 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
                {
                    // Own contribution u/s 80CCD(1) allowed upto 10% of salary
                    if (Conversion.Val(txtSal.Text) * 0.1 + 10 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
                    {
                        // The limit is 10 percent of txtSal plus 10. For a salary of 500000 the
                        // limit is 50010, so a claim of 50010 passes and 50011 fails.
                        ValidationMsg = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80CCDEmployer")
                {
                    // Only the exact texts for State and Central Government get the 14 percent
                    // limit. Every other category, including a blank one, falls to the 10 percent
                    // branch.
                    if (cboEmployerCategory.Text == "State Government : SGOV" | cboEmployerCategory.Text == "Central Government : CGOV")
                    {
                        // Example: a government salary of 600000 gives a limit of 84010, so 84011
                        // claimed fails.
                        if (Conversion.Val(txtSal.Text) * 0.14 + 10 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
                        {
                            ValidationMsg = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                            sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                            sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                            WriteErrorFile(H, ValidationMsg);
                            H = H + 1;
                        }
                    }
                    else if (Conversion.Val(txtSal.Text) * 0.1 + 10 < Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value))
                    {
                        // Non-government employers are held to 10 percent of txtSal plus 10, the
                        // same formula as the employee branch above.
                        ValidationMsg = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80TTA" & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0)
                {
                    // Reached only for an 80TTA row with a positive amount that skipped the
                    // earlier 80TTA branch, that is, when savings interest exists.
                    Count80TTA = (short)(Count80TTA + 1);
                }
                else if (sprDeduction.Sheets[0].Cells[i, 0].Text == "80TTB" & Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value) > 0)
                {
                    // Reached only for a positive 80TTB claim no larger than totInterest. One row
                    // of each section, or two rows of the same section, bring the count to 2.
                    Count80TTA = (short)(Count80TTA + 1);
                }

                totDivAmt = totDivAmt + Conversion.Val(sprDeduction.Sheets[0].Cells[i, 1].Value);
                totalGstSale = totalGstSale + Conversion.Val(sprDeduction.Sheets[0].Cells[i, 2].Value);
            }

            // Two or more counted rows produce a single message after the loop, not one message
            // per row.
            if (Count80TTA >= 2)
            {
                ValidationMsg = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident).";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 2;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprDeduction";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (sprSchBA.Sheets[0].NonEmptyRowCount == 0)
            {
                // An empty bank grid gives this single message, and none of the per-row bank
                // checks run.
                ValidationMsg = "Please Provide Bank Details.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }
            else
            {

                // CHECK FOR IFSC CODE IN Sheduke BA. FIFTH CHARACTER SHOULD BE (0) ZERO.
                OsTotSavingDeposit = 0;
                for (int i = 0; i <= sprSchBA.Sheets[0].NonEmptyRowCount - 1; i++)
                {

                    // Strings.Mid is one-based, so this reads the fifth character. An IFSC such as
                    // "ABCD0123456" passes, and any other fifth character fails. Text shorter than
                    // five characters also fails, because Mid then returns an empty string.
                    if (Strings.Mid(sprSchBA.Sheets[0].Cells[i, 0].Text, 5, 1) != "0")
                    {
                        ValidationMsg = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " + Conversions.ToString(i + 1);
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    // Both IFSC tests apply to every row, so a short code can add this message and
                    // the fifth-character message together.
                    if (sprSchBA.Sheets[0].Cells[i, 0].Text == "" | Strings.Len(sprSchBA.Sheets[0].Cells[i, 0].Text) != 11)
                    {
                        ValidationMsg = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    if (sprSchBA.Sheets[0].Cells[i, 1].Text == "")
                    {
                        ValidationMsg = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " + Conversions.ToString(i + 1);
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    // The account number must be non-empty and must pass Information.IsNumeric.
                    // Letters or separators in it fail.
                    if (sprSchBA.Sheets[0].Cells[i, 2].Text == "" | Information.IsNumeric(sprSchBA.Sheets[0].Cells[i, 2].Text) == false)
                    {
                        ValidationMsg = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " + Conversions.ToString(i + 1);
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    if (sprSchBA.Sheets[0].Cells[i, 3].Text == "")
                    {
                        ValidationMsg = "Please Provide Select Type of account in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSchBA";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }
            }

            // Check Validation betn 89->Schedule 89,OS and Other related 
            // 10. Check Relief 89A in ITR to OS 89A Figure
            OsTotSavingDeposit = 0;
            // OsTotSavingDeposit was reset to zero just before this block and now collects the
            // total of the "NOT89A" rows. When the relief box is zero or blank the block is
            // skipped, the total stays zero, and the quarterly check after it cannot fire.
            if (Conversion.Val(txtIncreliefus89AOS.Text) > 0)
            {
                for (i = 0; i <= sprOS.Sheets[0].NonEmptyRowCount; i++)
                {
                    // Rows are matched on the cell value "NOT89A", not on the shown text. Column 2
                    // supplies the amount.
                    if (Operators.ConditionalCompareObjectEqual(sprOS.Sheets[0].Cells[i, 0].Value, "NOT89A", false))
                    {
                        OsTotSavingDeposit = OsTotSavingDeposit + Conversion.Val(sprOS.Sheets[0].Cells[i, 2].Value);
                    }
                }

                // The claimed relief must not exceed that total. For example, rows adding up to
                // 40000 with a relief of 50000 fail.
                if (OsTotSavingDeposit < Conversion.Val(txtIncreliefus89AOS.Text))
                {
                    ValidationMsg = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "txtIncreliefus89AOS";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // When the total is positive, columns 1 to 5 of row 1 of sprOSAccruDtls must add up to
            // the total minus the claimed relief. For a total of 60000 and relief of 10000, the
            // quarterly figures must sum to 50000.
            if (OsTotSavingDeposit > 0 && Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, 1].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, 2].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, 3].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, 4].Value) + Conversion.Val(sprOSAccruDtls.Sheets[0].Cells[1, 5].Value) != OsTotSavingDeposit - Conversion.Val(txtIncreliefus89AOS.Text))
            {
                ValidationMsg = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprOS";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // 11. Check Relief 89A in ITR to Salary 89A Figure
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                // A relief in txtIncreliefus89A larger than the notified-country salary amount
                // fails. Equal amounts pass.
                ValidationMsg = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            //  Salary Section Validations
            for (int i = 0; i <= sprSalAllowance.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Each allowance row needs an item in column 0. Its amount is not checked here.
                if (sprSalAllowance.Sheets[0].Cells[i, 0].Text == "")
                {
                    ValidationMsg = "Salary Detail: Select item from list in salary allowances in row no. " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            if (Conversion.Val(txtSal16iaDed.Text) > 50000)
            {
                // This limit and the two below are inclusive. A standard deduction of 50000 passes
                // and 50001 fails, and the two 5000 limits work the same way.
                ValidationMsg = "Salary Detail: Standard deduction upto 50 thousand only.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtSal16iiDed.Text) > 5000)
            {
                ValidationMsg = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtSal16iiiDed.Text) > 5000)
            {
                // This professional-tax message puts txtSal16iaDed, the standard-deduction box, in
                // column 1's tag.
                ValidationMsg = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }


            // Other Sources Section Validations
            if (Conversion.Val(txtDed57iia.Text) > 0 & cboStatus.Text != "Individual")
            {
                // Any positive 57(iia) deduction fails unless the status is exactly "Individual".
                ValidationMsg = "Other Sources Detail: Family pension allowed in case of Individual.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtDed57iia";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            for (int i = 0; i <= sprExemptIncome.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (sprExemptIncome.Sheets[0].Cells[i, 0].Text == "")
                {
                    // Each exempt-income row needs a nature of income in column 0. An empty row
                    // then skips the two value-based tests, since it matches neither "AGRI" nor
                    // "Any Other".
                    ValidationMsg = "Other Exemption  --  Select Nature of Income in Row No." + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (Operators.ConditionalCompareObjectEqual(sprExemptIncome.Sheets[0].Cells[i, 0].Value, "AGRI", false) & Conversion.Val(sprExemptIncome.Sheets[0].Cells[i, 2].Value) > 5001)
                {
                    // The agricultural row is found by the cell value "AGRI". The test is strictly
                    // greater than 5001, so 5001 passes and 5002 fails.
                    ValidationMsg = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprExemptIncome.Sheets[0].Cells[i, 0].Text == "Any Other" & sprExemptIncome.Sheets[0].Cells[i, 1].Text == "")
                {
                    // The "Any Other" row is matched on its text and needs a description in column
                    // 1.
                    ValidationMsg = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                // Example: advance tax of 20000 plus self-assessment tax of 5000 means the total
                // must read 25000, so 24999 fails.
                ValidationMsg = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 3;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                // TDS paid must equal the sum of salary TDS, the other-than-salary claim and the
                // 26QC amount. Any rounding difference fails.
                ValidationMsg = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 3;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtTDSPaid";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                // Any difference between the two TCS totals fails. Blank boxes count as zero on
                // both sides.
                ValidationMsg = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 3;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtTCSPaid";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Verification details
            if (txtFullName.Text == string.Empty)
            {
                // The four verification fields must be non-empty. Only an exactly empty string
                // fails.
                ValidationMsg = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtFullName";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtFatherName.Text == string.Empty)
            {
                ValidationMsg = "Verification  --  Name of Father should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtFatherName";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtFormPlace.Text == string.Empty)
            {
                ValidationMsg = "Verification  --  Place should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtFormPlace";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (txtVerificationPAN.Text == string.Empty)
            {
                ValidationMsg = "Verification  --  PAN should not be Blank";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 4;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            for (int i = 0; i <= sprGST.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Each GST row needs a non-zero turnover in column 1. A blank cell counts as zero
                // and fails.
                if (Conversion.Val(sprGST.Sheets[0].Cells[i, 1].Value) == 0)
                {
                    ValidationMsg = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprGST";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // A registration number shorter than 10 characters fails. Longer numbers are not
                // capped here.
                if (Strings.Len(sprGST.Sheets[0].Cells[i, 0].Text) < 10)
                {
                    ValidationMsg = "GST Details - Enter valid GST no in row No. " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprGST";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // These flags record which presumptive sections appear in column 3 of the business
            // grid. They stay false when that grid is empty, and the three checks after the loop
            // compare them with the income figures.
            bool blnBus44AD = false, blnBus44ADA = false, blnBus44AE = false;

            for (int i = 0; i <= sprNatureOfBusiness.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // A business code of two characters or fewer fails, and so does a blank one.
                if (Strings.Len(sprNatureOfBusiness.Sheets[0].Cells[i, 0].Text) <= 2)
                {
                    ValidationMsg = "Select Nature of Business Code in row No. " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprNatureOfBusiness.Sheets[0].Cells[i, 1].Text == "")
                {
                    ValidationMsg = "Name of Business in row no " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprNatureOfBusiness.Sheets[0].Cells[i, 3].Text == "")
                {
                    ValidationMsg = "Nature of Business Code is select section code in row no " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Only a description longer than 75 characters fails. A blank description passes.
                if (Strings.Len(sprNatureOfBusiness.Sheets[0].Cells[i, 2].Text) > 75)
                {
                    ValidationMsg = "Enter Description upto 75 Character in Nature of Business row no " + Conversions.ToString(i + 1);
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Matching is exact, so "44AD" does not set the 44ADA flag, and each row sets at
                // most one flag.
                if (sprNatureOfBusiness.Sheets[0].Cells[i, 3].Text == "44AD")
                {
                    blnBus44AD = true;
                }
                else if (sprNatureOfBusiness.Sheets[0].Cells[i, 3].Text == "44ADA")
                {
                    blnBus44ADA = true;
                }
                else if (sprNatureOfBusiness.Sheets[0].Cells[i, 3].Text == "44AE")
                {
                    blnBus44AE = true;
                }
            }

            // Positive 44AD income with no 44AD business row fails.
            if (Conversion.Val(txtTotal44AD.Text) > 0 & blnBus44AD == false)
            {
                ValidationMsg = "Business Income 44AD is available but Nature of business code not selected.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtGTO44ADA.Text) > 0 & blnBus44ADA == false)
            {
                ValidationMsg = "Business Income 44ADA is available but Nature of business code not selected.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // For 44AE the trigger is any non-empty row in the vehicle grid, not an income amount.
            if (spr44AE.Sheets[0].NonEmptyRowCount > 0 & blnBus44AE == false)
            {
                ValidationMsg = "Business Income 44AE is available but Nature of business code not selected.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            for (int i = 0; i <= sprTaxPayment.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // The code is trimmed before it is measured, so spaces do not count: a six-digit
                // code with leading spaces still measures 6 and fails. Fewer than 7 characters
                // fail, and longer codes pass.
                if (sprTaxPayment.Sheets[0].Cells[i, 1].Text == "" | Strings.Len(Strings.Trim(sprTaxPayment.Sheets[0].Cells[i, 1].Text)) < 7)
                {
                    ValidationMsg = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + Conversions.ToString(i + 1) + " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // An unparseable date gets this message, and the two date-range checks below are
                // then skipped because they need a valid date.
                if (Information.IsDate(sprTaxPayment.Sheets[0].Cells[i, 2].Text) == false)
                {
                    ValidationMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Schedule IT. If not applicable leave the Table blank no need to give zero";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (Information.IsDate(sprTaxPayment.Sheets[0].Cells[i, 2].Text))
                {
                    // DateTime.Compare returns a positive number when the first date is later.
                    // Advance tax dated after the fixed cut-off in the code therefore fails, and
                    // the cut-off day itself passes.
                    if (sprTaxPayment.Sheets[0].Cells[i, 0].Text == "Advance Tax" & DateTime.Compare(Conversions.ToDate(sprTaxPayment.Sheets[0].Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2024")) > 0)
                    {
                        ValidationMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Schedule IT.Adv Tax date of deposit should be between 01/04/2022 and 31/03/2024.";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }

                    // Self-assessment tax fails only when DateTime.Compare is negative, that is,
                    // when it is dated before the cut-off. The cut-off day itself passes here too.
                    if (sprTaxPayment.Sheets[0].Cells[i, 0].Text == "SA Tax" & DateTime.Compare(Conversions.ToDate(sprTaxPayment.Sheets[0].Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2024")) < 0)
                    {
                        ValidationMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Schedule IT. SA Tax date of deposit should be after 31/03/2024 for A.Y 2024-25";
                        sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                        sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(H, ValidationMsg);
                        H = H + 1;
                    }
                }

                // A challan serial that is empty or longer than 5 characters fails.
                if (sprTaxPayment.Sheets[0].Cells[i, 3].Text == "" | sprTaxPayment.Sheets[0].Cells[i, 3].Text.Length > 5)
                {
                    ValidationMsg = "Tax Payments-Row(" + Conversions.ToString(i + 1) + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Salary Payment Validation
            for (int i = 0; i <= sprTDSOnSalary.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Salary TDS rows need a TAN in column 0 and an employer name in column 1. Amounts
                // are not compared per row.
                if (sprTDSOnSalary.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  --  TAN of Employer should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprTDSOnSalary.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  --  Name of Employer should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // TDS Payment Validation
            totDivAmt = 0;
            totalGstSale = 0;
            for (int i = 0; i <= sprTDSOnOthThanSal.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (sprTDSOnOthThanSal.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "TDS Other than Salary-Row(" + Conversions.ToString(i + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // A positive amount in column 2 with zero in column 1 fails. Conversion.Val treats
                // a blank cell as zero.
                if (Conversion.Val(sprTDSOnOthThanSal.Sheets[0].Cells[i, 2].Value) > 0 & Conversion.Val(sprTDSOnOthThanSal.Sheets[0].Cells[i, 1].Value) == 0)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprTDSOnOthThanSal.Sheets[0].Cells[i, 6].Text == "")
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  select Income head.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Only a negative gross amount in column 5 fails. Zero passes.
                if (Conversion.Val(sprTDSOnOthThanSal.Sheets[0].Cells[i, 5].Value) < 0)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  Gross Amount Negative not alllowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 6;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Both totals restart at zero before the loop that fills them. totDivAmt collects
            // exempt-income gross amounts and totalGstSale collects house-property gross amounts.
            totDivAmt = 0;
            totalGstSale = 0;
            for (int i = 0; i <= sprTDSOnOthThanSal.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Rows are picked by the income-head text in column 6, and the gross amount comes
                // from column 5. A row with any other head adds to neither total.
                if (sprTDSOnOthThanSal.Sheets[0].Cells[i, 6].Text == "from Exempt Income")
                {
                    totDivAmt = totDivAmt + Conversion.Val(sprTDSOnOthThanSal.Sheets[0].Cells[i, 5].Value);
                }

                if (sprTDSOnOthThanSal.Sheets[0].Cells[i, 6].Text == "from House Property")
                {
                    totalGstSale = totalGstSale + Conversion.Val(sprTDSOnOthThanSal.Sheets[0].Cells[i, 5].Value);
                }
            }

            // Example: exempt-income TDS rows with gross amounts of 30000 and 20000 total 50000,
            // so txtExemptOth must be at least 50000.
            if (totDivAmt > Conversion.Val(txtExemptOth.Text))
            {
                ValidationMsg = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Only rows of sprTDSOnOthThanSal are counted here. The 26QC rows are totalled and
            // compared with the same rent separately below, so each grid is tested against the
            // rent on its own.
            if (totalGstSale > Conversion.Val(txtHPRent.Text))
            {
                ValidationMsg = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDSOnOthThanSal";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Payment of Tax (TDS 26QC) details
            totDivAmt = 0;
            // totDivAmt was reset to zero just above and now collects house-property gross amounts
            // from the 26QC grid.
            for (int i = 0; i <= sprTDS26QC.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (sprTDS26QC.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "TDS Other than Salary-Row(" + Conversions.ToString(i + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Same rule as in the other TDS grid, but the amount is in column 3 and the year
                // in column 2.
                if (Conversion.Val(sprTDS26QC.Sheets[0].Cells[i, 3].Value) > 0 & Conversion.Val(sprTDS26QC.Sheets[0].Cells[i, 2].Value) == 0)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprTDS26QC.Sheets[0].Cells[i, 7].Text == "")
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  select Income head.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (Conversion.Val(sprTDS26QC.Sheets[0].Cells[i, 6].Value) < 0)
                {
                    ValidationMsg = "TDS-Row(" + Conversions.ToString(i + 1) + ")  ross Amount Negative not allowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // Rows whose column 7 value is "HP" add their column 6 gross amount. Here the head
                // is matched on the cell value, unlike the text match used for the other TDS grid.
                if (Operators.ConditionalCompareObjectEqual(sprTDS26QC.Sheets[0].Cells[i, 7].Value, "HP", false))
                {
                    totDivAmt = totDivAmt + Conversion.Val(sprTDS26QC.Sheets[0].Cells[i, 6].Value);
                }
            }

            // Example: a 26QC gross of 60000 against a rent of 50000 fails.
            if (totDivAmt > Conversion.Val(txtHPRent.Text))
            {
                ValidationMsg = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTDS26QC";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Payment of Tax (TCS ) details
            for (int i = 0; i <= sprTCS.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // TCS rows need a collector TAN in column 0 and a collector name in column 1.
                if (sprTCS.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "TCS - Row(" + Conversions.ToString(i + 1) + ")  --  TAN of Collector should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTCS";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (sprTCS.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "TCS - Row(" + Conversions.ToString(i + 1) + ")  --  Name of Collector should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 7;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "sprTCS";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // 80GA 
            for (int i = 0; i <= spr80GA.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Column 7 holds the cash amount in each of the four donation grids.
                // Operators.ConditionalCompareObjectGreater flags any value above 2000, and the
                // same test repeats for each grid, adding one message per offending row.
                if (Operators.ConditionalCompareObjectGreater(spr80GA.Sheets[0].Cells[i, 7].Value, 2000, false))
                {
                    ValidationMsg = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }
            // 80GB
            for (int i = 0; i <= spr80GB.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (Operators.ConditionalCompareObjectGreater(spr80GB.Sheets[0].Cells[i, 7].Value, 2000, false))
                {
                    ValidationMsg = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // 80GC
            for (int i = 0; i <= spr80GC.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (Operators.ConditionalCompareObjectGreater(spr80GC.Sheets[0].Cells[i, 7].Value, 2000, false))
                {
                    ValidationMsg = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // 80GD
            for (int i = 0; i <= spr80GD.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (Operators.ConditionalCompareObjectGreater(spr80GD.Sheets[0].Cells[i, 7].Value, 2000, false))
                {
                    ValidationMsg = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // 80G Validation for blank Fields
            for (int i = 0; i <= spr80GA.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                // Columns 0 to 5 of each donation grid must be non-empty. The four grids get
                // identical loops, each with its own message prefix and tag.
                if (spr80GA.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Name should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GA.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Address should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GA.Sheets[0].Cells[i, 2].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- City should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GA.Sheets[0].Cells[i, 3].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- State should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GA.Sheets[0].Cells[i, 4].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PIN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GA.Sheets[0].Cells[i, 5].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PAN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                // A donee PAN equal to the verification PAN fails. The comparison is exact, so a
                // difference in case or spacing passes.
                if (spr80GA.Sheets[0].Cells[i, 5].Text == txtVerificationPAN.Text)
                {
                    ValidationMsg = "Donee PAN should not be same as verification PAN";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GA";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            for (int i = 0; i <= spr80GB.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80GB.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Name should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Address should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 2].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- City should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 3].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- State should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 4].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PIN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 5].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PAN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GB.Sheets[0].Cells[i, 5].Text == txtVerificationPAN.Text)
                {
                    ValidationMsg = "Donee PAN should not be same as verification PAN";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GB";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            for (int i = 0; i <= spr80GC.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80GC.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Name should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Address should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 2].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- City should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 3].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- State should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 4].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PIN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 5].Text == string.Empty)
                {
                    ValidationMsg = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PAN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GC.Sheets[0].Cells[i, 5].Text == txtVerificationPAN.Text)
                {
                    ValidationMsg = "Donee PAN should not be same as verification PAN";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GC";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            for (int i = 0; i <= spr80GD.Sheets[0].NonEmptyRowCount - 1; i++)
            {
                if (spr80GD.Sheets[0].Cells[i, 0].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deductionsubject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Name should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 1].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- Address should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 2].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- City should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 3].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- State should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 4].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PIN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 5].Text == string.Empty)
                {
                    ValidationMsg = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(i + 1) + ") -- PAN should not be Blank";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }

                if (spr80GD.Sheets[0].Cells[i, 5].Text == txtVerificationPAN.Text)
                {
                    ValidationMsg = "Donee PAN should not be same as verification PAN";
                    sprValidation.Sheets[0].Cells[H, 0].Tag = 8;
                    sprValidation.Sheets[0].Cells[H, 1].Tag = "spr80GD";
                    WriteErrorFile(H, ValidationMsg);
                    H = H + 1;
                }
            }

            // Zero total income fails when the tax payable is positive. A blank total-income box
            // reads as zero and counts too.
            if (Conversion.Val(txtTotalIncome.Text) == 0 & Conversion.Val(txtTaxPayableIncome.Text) > 0)
            {
                ValidationMsg = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtTotalIncome";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // The 8 percent figure goes through Math.Round, which rounds halves to the nearest
            // even number. Example: other receipts of 1000000 plus cash of 250000 give 1250000 ×
            // 0.08 = 100000, so reported income of 95000 fails and 100000 passes.
            if (Math.Round((Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text)) * 0.08) > Conversion.Val(txtGTO8Per.Text))
            {
                ValidationMsg = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGrossInc44AD";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Same rule at 6 percent: account receipts of 500000 need presumptive income of at
            // least 30000.
            if (Math.Round(Conversion.Val(txtGTOaccount.Text) * 0.06) > Conversion.Val(txtGTO6Per.Text))
            {
                ValidationMsg = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGTO6Per";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // For 44ADA, gross receipts of 800000 need presumptive income of at least 400000.
            if (Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5) > Conversion.Val(txt44ADA.Text))
            {
                ValidationMsg = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txt44ADA";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // This is the upper bound: income above the turnover it is based on fails, for example
            // 130000 of income on 120000 of turnover.
            if (Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text) < Conversion.Val(txtGTO8Per.Text))
            {
                ValidationMsg = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGTO8Per";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Same upper bound for the account-receipts part: the 6 percent income may not exceed
            // txtGTOaccount.
            if (Conversion.Val(txtGTOaccount.Text) < Conversion.Val(txtGTO6Per.Text))
            {
                ValidationMsg = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGTO6Per";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Both parts must hold: turnover above 20000000 and cash above 5 percent of it. On a
            // turnover of 25000000, cash of 1300000 exceeds 1250000 and fails. The same cash on a
            // turnover of exactly 20000000 passes.
            if (Conversion.Val(txtGTO44AD.Text) > 20000000 & Conversion.Val(txtGTOCash.Text) > Conversion.Val(txtGTO44AD.Text) * 0.05)
            {
                ValidationMsg = "If Gross Receipts u/s 44AD are more than Rs.2 Crore and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGTO44AD";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // The 44ADA version uses a threshold of 5000000 and its own cash box, txtGTO44ADACash.
            if (Conversion.Val(txtGTO44ADA.Text) > 5000000 & Conversion.Val(txtGTO44ADACash.Text) > Conversion.Val(txtGTO44ADA.Text) * 0.05)
            {
                ValidationMsg = "If Gross Receipts u/s 44ADA are more than Rs.5000000 and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 5;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGTO44ADA";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }


            // Skipped when blnNewTaxRegime is true. Otherwise gross total income must equal
            // salary, business, house and other income added together. For example, 300000 +
            // 200000 + (-50000) + 10000 requires 460000.
            if (blnNewTaxRegime == false && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text))
            {
                ValidationMsg = "Total of Business+ Salary+House Propery+Other Sources should be equal to Gross Salary";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtGrossTotalIncome";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                // Tests the same TCS pair as the Taxes Paid check earlier, with a different
                // message, and puts txtTDSPaid in column 1's tag.
                ValidationMsg = "TCS Claimed should be equal to Schedule TCS.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 3;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtTDSPaid";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }
            // Only a value strictly below -200000 fails, so a loss of exactly 200000 passes.
            // Operators.CompareString with false compares case-sensitively, so "self occupied"
            // does not match.
            if (Conversion.Val(txtHouseIncome.Text) < -200000 & Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0)
            {
                ValidationMsg = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtHouseIncome";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // A blank property type is treated like "Self Occupied" here. Either a positive rent
            // or a positive municipal tax then fails.
            if ((Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0 | Operators.CompareString(cboHPType.Text, "", false) == 0) & (Conversion.Val(txtHPRent.Text) > 0 | Conversion.Val(txtHPMuncipal.Text) > 0))
            {
                ValidationMsg = "If Property is Self Occupied then Gross rent received/ receivable/ letable value and Tax paid to local authorities should be Zero.";
                sprValidation.Sheets[0].Cells[H, 0].Tag = 1;
                sprValidation.Sheets[0].Cells[H, 1].Tag = "txtHouseIncome";
                WriteErrorFile(H, ValidationMsg);
                H = H + 1;
            }

            // Failure is decided from the grid itself. Any check that wrote data through
            // WriteErrorFile counts, and a grid left empty means every rule passed.
            if (sprValidation.Sheets[0].NonEmptyRowCount > 0)
            {
                blnJson = false;
            }

            // Validate-only success: report it, run ComputationDetails and return.
            if (blnJson & intButton == 0)
            {
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly, null);
                ComputationDetails();
                return;
            }
            else if (blnJson == false & intButton == 1)
            {
                // Generation with errors: the message quotes filePath. The method then returns
                // without running the JSON validator or ComputationDetails.
                Interaction.MsgBox("Json File Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical, null);
                // Jump on Validation Sheet
                TabControl1.SelectTab(11);
                return;
            }
            else if (blnJson & intButton == 1)
            {
                // Generation without errors: the caption appends TPITRMod1.strAY.
                MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
                // Validate the generated Json File
                JsonValidationSW JsonValidationSW = new JsonValidationSW();
                // JsonValidationSW.ITRSelection receives the form code "4U" and the same filePath
                // quoted in the earlier messages.
                JsonValidationSW.ITRSelection("4U", filePath);
                // ComputationDetails runs after the JSON check and before the tax-due message is
                // chosen.
                ComputationDetails();
                // A positive tax due selects the critical warning box. Zero or a negative value
                // selects the informational one.
                if (Conversion.Val(txtITRUTaxDue.Text) > 0)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." + '\r' + '\n' + "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical, null);
                }
                else
                {
                    Interaction.MsgBox("Json File Genarated is a Valid Json File." + '\r' + '\n' + " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information, null);
                }
                // If Return not transferred or transfer unsuccessful from assessee side then generate ack automatically
                if (blnNonAck == false)
                {
                    // The click handler is called directly with null for both sender and event
                    // arguments. It runs only when blnNonAck is false.
                    PicNonEReturnAckno_Click(null, null);
                }

            }
        }
    }
}
