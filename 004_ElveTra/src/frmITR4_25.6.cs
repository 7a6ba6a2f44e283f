/*
 * Runs a long series of consistency checks over the ITR-4 entry form and records each failed rule
 * as one finding. Each check reads the form's text boxes, combo boxes and grids. When a rule
 * fails, it tags row rowCount of sprValidation_Sheet1, passes that row index and a message to
 * WriteErrorFile, and advances rowCount. Scratch totals are reset and reused by several sections,
 * so some checks depend on totals gathered by an earlier loop. After the checks, the validation
 * sheet's non-empty row count and intButton choose between a success message, a failure notice, or
 * further JSON checking and acknowledgement handling.
 */
#pragma warning disable SMA0001, SMA0015, SMA0021, SMA0012, SMA0022, SMA0019, SMA0041, SMA0023, SMA0020, SMA0038

using System;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Validates the whole form, then acts on intButton. A value of 0 is a plain validation
        /// run; 1 means the JSON file at filePath has just been written and should be checked
        /// further. Every finding takes one row of sprValidation_Sheet1, so the order of the checks
        /// below is the order in which findings are numbered. Values of intButton other than 0 and
        /// 1 still run every check but reach none of the closing branches.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            // Check Missing Data Start Here
            string validationErrorMessage;
            // Next free row index in the validation sheet. Each finding writes its two tags at
            // this index, calls WriteErrorFile with it and then adds one, so the variable also
            // counts the findings recorded so far.
            int rowCount = 0;
            // Starts true and is cleared only once, at the end, from the validation sheet's
            // non-empty row count rather than from rowCount.
            bool NoValidationError = true;

            // set the column and row in ValidationForm
            sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, false);
            // The sheet is sized to 50 rows and two columns. Column 0 holds a small numeric tag
            // and column 1 the name of the control or grid a finding refers to; rowCount indexes
            // these rows directly.
            sprValidation_Sheet1.RowCount = 50;
            sprValidation_Sheet1.ColumnCount = 2;
            rowCount = 0;

            // Reads row 0 of dtAssesseeInfo, so the table must hold at least one row. Any value
            // other than exactly "No", including an empty string, shows the notice. The notice is
            // only a message box: nothing goes into the validation sheet and checking carries on.
            if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() != "No")
            {
                // The text tells the user where the director flag is changed, because nothing on
                // this form edits it.
                System.Windows.Forms.MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares." + " For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.");
            }

            // Scratch totals reused across sections. Each section resets them before summing. The
            // Chapter VI-A loop reads the values left by the Other Sources pass just before it, so
            // those two sections must stay in that order.
            double sumTo17a = 0d;
            double sumTo17c = 0d;
            short i;
            // 1. Schedule 80C and 80CCC
            for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i += 1)
            {
                // Every filled row of the 80C details grid needs text in column 1. One finding is
                // recorded per blank row, so three blank rows give three entries. With an empty
                // grid, NonEmptyRowCount is 0 and the loop body never runs.
                if (spr80CDetails_Sheet1.Cells[i, 1].Text == "")
                {
                    validationErrorMessage = "Deduction-Please Enter Policy/Document Identification no in 80C Details.";
                    // Both tags are written at the current row index before WriteErrorFile is
                    // called with the same index; each later finding repeats this pattern with its
                    // own tag number and target name.
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80CDetails";

                    // rowCount is advanced only after the call, so WriteErrorFile always receives
                    // the row that was just tagged.
                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Flags a house-property interest amount with no loan detail behind it. For example,
            // txtHpInterest "150000" with txttotHPInt blank (Val gives 0) records one finding. The
            // non-short-circuit & converts both texts every time.
            if (Conversion.Val(txtHpInterest.Text) > 0d & Conversion.Val(txttotHPInt.Text) == 0d)
            {
                validationErrorMessage = "Income Details(HP)-Please Fill Interest on Borrow Capital Detail.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Becomes true when any salary allowance row is an HRA exemption with a positive
            // amount. It drives the two-way check against the HRA calculation sheet below.
            bool blnHRAExmpt = false;

            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                // Walks the filled allowance rows from last to first. The flag is only ever set to
                // true, so the direction does not change the result. An empty grid is skipped by
                // the outer count test.
                for (i = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); i >= 0; i += -1)
                {
                    // StartsWith compares the leading text exactly, so the row label must begin
                    // with the section code as written. Column 2 goes through Val, which reads
                    // leading digits, so text such as "12,000" gives 12 and still counts as
                    // positive.
                    if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec 10(13A)") && Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Text) > 0d)
                    {
                        blnHRAExmpt = true;
                    }
                }
            }

            // Cell [8,1] of the HRA calculation sheet must agree with the allowance table. An
            // exemption row without a computed figure, or a computed figure without an exemption
            // row, each records one finding. The two branches cannot both fire.
            if (blnHRAExmpt && Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) == 0d)
            {
                validationErrorMessage = "Income Details(HRA Calculation)-Please check claim HRA u/s 10(13A) in u/s 10 table";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }
            else if (!blnHRAExmpt && Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) > 0d)
            {
                validationErrorMessage = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // A net house-property figure below -200000 is recorded here whatever the property
            // type: -250000 triggers it, -200000 does not. A self-occupied check near the end can
            // record a second entry for the same value.
            if (Conversion.Val(txtHouseIncome.Text) < -200000d)
            {
                validationErrorMessage = "Income Details(HP)-House propery income should not be less than minimum value of -200000.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Index for the deduction grid. The Chapter VI-A loop further down reuses it for a
            // second pass over the same grid.
            int k;
            // Deduction Details
            for (k = 0; k <= sprDeduction_Sheet1.NonEmptyRowCount - 1; k += 1)
            {
                // An 80DDB row with a positive column-1 amount needs a disease name in column 4.
                // The row number in the message is one-based (k + 1), matching what the user sees.
                if (sprDeduction_Sheet1.Cells[k, 0].Text == "80DDB" && Conversion.Val(sprDeduction_Sheet1.Cells[k, 1].Value) > 0d && sprDeduction_Sheet1.Cells[k, 4].Text == "")
                {
                    validationErrorMessage = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(k + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Applies to the listed NPS-related section codes with a positive amount. The row
                // is recorded when the column-3 text fails IsNumeric and its length is not 12.
                // Text of exactly 12 characters, or text that IsNumeric accepts, is not reported.
                if ((sprDeduction_Sheet1.Cells[k, 0].Text == "80CCD1B" | sprDeduction_Sheet1.Cells[k, 0].Text == "80CCC" | sprDeduction_Sheet1.Cells[k, 0].Text == "80CCDEmployeeOrSE" | sprDeduction_Sheet1.Cells[k, 0].Text == "80CCD1B") && Conversion.Val(sprDeduction_Sheet1.Cells[k, 1].Value) > 0d && !Versioned.IsNumeric(sprDeduction_Sheet1.Cells[k, 3].Text) && sprDeduction_Sheet1.Cells[k, 3].Text.Length != 12)
                {
                    validationErrorMessage = "Deduction Details-Please enter 12 digit PRAN No in other info at row no." + Conversions.ToString(k + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // An 80GG row with a positive amount needs a 15-character numeric acknowledgement
                // in column 3. Numeric text of the wrong length and non-numeric text both end in
                // the same message, through the two branches below.
                if (sprDeduction_Sheet1.Cells[k, 0].Text == "80GG" && Conversion.Val(sprDeduction_Sheet1.Cells[k, 1].Value) > 0d)
                {
                    if (Versioned.IsNumeric(sprDeduction_Sheet1.Cells[k, 3].Text))
                    {
                        if (sprDeduction_Sheet1.Cells[k, 3].Text.Length != 15)
                        {
                            validationErrorMessage = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(k + 1);
                            sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                            WriteErrorFile(rowCount, validationErrorMessage);
                            rowCount += 1;
                        }
                    }
                    else
                    {
                        validationErrorMessage = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(k + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Shared index for the loan-detail grids that follow. Each loop starts it again at 0.
            int j;
            // Schedule HP
            if (Conversion.Val(txttotHPInt.Text) > 0d)
            {
                // Loan rows are checked only when the HP interest total is positive, so with a
                // zero or blank total any half-filled loan rows are ignored. Each row can add up
                // to four findings: lender, bank, account number and date.
                for (j = 0; j <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; j += 1)
                {
                    if (sprHPInterest_Sheet1.Cells[j, 0].Text == "")
                    {
                        // Row numbers in these messages are one-based so they match the row labels
                        // the user sees in the grid.
                        validationErrorMessage = "Income Details(HP)-Please select Loan Taken From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprHPInterest_Sheet1.Cells[j, 1].Text == "")
                    {
                        validationErrorMessage = "Income Details(HP)-Please enter Bank Name at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprHPInterest_Sheet1.Cells[j, 2].Text == "")
                    {
                        validationErrorMessage = "Income Details(HP)-Please enter Loan A/c No  at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    // IsDate accepts any text the current culture can parse as a date. Blank or
                    // malformed cells are recorded; the date's value is not range-checked.
                    if (!Information.IsDate(sprHPInterest_Sheet1.Cells[j, 3].Text))
                    {
                        validationErrorMessage = "Income Details(HP)-Please enter Date of Loan at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprHPInterest";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Schedule 80E
            if (Conversion.Val(txtTot80E.Text) > 0d)
            {
                // Same four-column check as the HP loan grid, for 80E loans, and only when the 80E
                // total is positive. Findings from the 80-series loan grids carry tag 9 instead of
                // the tag 1 used for HP.
                for (j = 0; j <= sprInt80E_Sheet1.NonEmptyRowCount - 1; j += 1)
                {
                    if (sprInt80E_Sheet1.Cells[j, 0].Text == "")
                    {
                        validationErrorMessage = "Schedule-80E-Please select Loan Taken From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80E";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80E_Sheet1.Cells[j, 1].Text == "")
                    {
                        validationErrorMessage = "Schedule-80E-Please enter Bank Name at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80E";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80E_Sheet1.Cells[j, 2].Text == "")
                    {
                        validationErrorMessage = "Schedule-80E-Please enter Loan A/c No  at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80E";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (!Information.IsDate(sprInt80E_Sheet1.Cells[j, 3].Text))
                    {
                        validationErrorMessage = "Schedule-80E-Please enter Date of Loan at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80E";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Schedule 80EE

            if (Conversion.Val(txtTot80EE.Text) > 0d)
            {
                // 80EE loans use the same column layout as the other loan grids and the same
                // positive-total gate.
                for (j = 0; j <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; j += 1)
                {
                    // Unlike the 80E, 80EEA and 80EEB grids, these cells are trimmed first, so a
                    // cell holding only spaces counts as blank here.
                    if (sprInt80EE_Sheet1.Cells[j, 0].Text.Trim() == "")
                    {
                        validationErrorMessage = "Schedule-80EE-Please select Loan Taken From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EE";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EE_Sheet1.Cells[j, 1].Text.Trim() == "")
                    {
                        validationErrorMessage = "Schedule-80EE-Please enter Bank Name at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EE";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EE_Sheet1.Cells[j, 2].Text.Trim() == "")
                    {
                        validationErrorMessage = "Schedule-80EE-Please enter Loan A/c No  at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EE";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (!Information.IsDate(sprInt80EE_Sheet1.Cells[j, 3].Text.Trim()))
                    {
                        validationErrorMessage = "Schedule-80EE-Please enter Date of Loan at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EE";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Schedule 80EEA

            if (Conversion.Val(txtTot80EEA.Text) > 0d)
            {
                // 80EEA loans use the same layout and gating. Blank means exactly empty text;
                // spaces count as content.
                for (j = 0; j <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; j += 1)
                {
                    if (sprInt80EEA_Sheet1.Cells[j, 0].Text == "")
                    {
                        validationErrorMessage = "Schedule-80EEA-Please select Loan Taken From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EEA_Sheet1.Cells[j, 1].Text == "")
                    {
                        validationErrorMessage = "Schedule-80EEA-Please enter Bank Name at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EEA_Sheet1.Cells[j, 2].Text == "")
                    {
                        validationErrorMessage = "Schedule-80EEA-Please enter Loan A/c No  at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (!Information.IsDate(sprInt80EEA_Sheet1.Cells[j, 3].Text))
                    {
                        validationErrorMessage = "Schedule-80EEA-Please enter Date of Loan From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Schedule 80EEB

            if (Conversion.Val(txtTot80EEB.Text) > 0d)
            {
                // 80EEB loans use the same layout and gating as 80EEA, with untrimmed text.
                for (j = 0; j <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; j += 1)
                {
                    if (sprInt80EEB_Sheet1.Cells[j, 0].Text == "")
                    {
                        validationErrorMessage = "Schedule-80EEB-Please select Loan Taken From at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEB";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EEB_Sheet1.Cells[j, 1].Text == "")
                    {
                        validationErrorMessage = "Schedule-80EEB-Please enter Bank Name at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEB";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprInt80EEB_Sheet1.Cells[j, 2].Text == "")
                    {
                        // The message is joined from two literals, but the result reads like the
                        // matching messages of the other loan grids.
                        validationErrorMessage = "Schedule-80EEB-Please enter Loan A/c No" + " at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEB";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (!Information.IsDate(sprInt80EEB_Sheet1.Cells[j, 3].Text))
                    {
                        validationErrorMessage = "Schedule-80EEB-Please enter Date of Loan at row no." + Conversions.ToString(j + 1);
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprInt80EEB";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Any salary, meaning txtSal plus txtSalPer plus txtSalLieu above zero, is recorded
            // when the employer category is the NA option. A total as small as 1 is enough.
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0d)
            {
                validationErrorMessage = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboEmployerCategory";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Schedule 80GGC

            for (j = 0; j <= spr80GGC_Sheet1.NonEmptyRowCount - 1; j += 1)
            {
                // 80GGC donation rows need a date (column 0), a transaction reference (column 5)
                // and an IFSC (column 6). Only emptiness is tested here, not format or length.
                if (spr80GGC_Sheet1.Cells[j, 0].Text == "")
                {
                    validationErrorMessage = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GGC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GGC_Sheet1.Cells[j, 5].Text == "")
                {
                    validationErrorMessage = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GGC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GGC_Sheet1.Cells[j, 6].Text == "")
                {
                    validationErrorMessage = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GGC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Schedule 80DD

            for (j = 0; j <= spr80DD_Sheet1.NonEmptyRowCount - 1; j += 1)
            {
                // For 80DD dependants, columns 0, 2 and 5 are required. The PAN in column 3 must
                // be exactly 10 characters. Aadhaar (column 4, 12 characters) and acknowledgement
                // (column 6, 15 characters) are optional but length-checked when present.
                if (spr80DD_Sheet1.Cells[j, 0].Text == "")
                {
                    validationErrorMessage = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80DD_Sheet1.Cells[j, 2].Text == "")
                {
                    validationErrorMessage = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The blank test is covered by the length test, since empty text has length 0. Any
                // PAN that is not exactly 10 characters is recorded; its characters are not
                // checked.
                if (spr80DD_Sheet1.Cells[j, 3].Text == "" | !(Strings.Len(spr80DD_Sheet1.Cells[j, 3].Text) == 10))
                {
                    validationErrorMessage = "Schedule 80DD:Please enter the valid PAN No " + "at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // A blank Aadhaar passes. "12345" is recorded because it is non-empty and not 12
                // characters long.
                if (spr80DD_Sheet1.Cells[j, 4].Text != "" & !(Strings.Len(spr80DD_Sheet1.Cells[j, 4].Text) == 12))
                {
                    validationErrorMessage = "Schedule 80DD:Please enter the valid 12 digit Aadhar No " + "at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80DD_Sheet1.Cells[j, 5].Text == "")
                {
                    validationErrorMessage = "Schedule 80DD:Please enter the Type of disability at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80DD_Sheet1.Cells[j, 6].Text != "" & !(Strings.Len(spr80DD_Sheet1.Cells[j, 6].Text) == 15))
                {
                    validationErrorMessage = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80DD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Schedule 80U

            for (j = 0; j <= spr80U_Sheet1.NonEmptyRowCount - 1; j += 1)
            {
                // For 80U rows, nature and type of disability are required.
                if (spr80U_Sheet1.Cells[j, 0].Text == "")
                {
                    validationErrorMessage = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80U";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80U_Sheet1.Cells[j, 2].Text == "")
                {
                    validationErrorMessage = "Schedule 80U:Please enter Type of disability at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80U";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The acknowledgement in column 3 is optional but must be exactly 15 characters
                // when given.
                if (spr80U_Sheet1.Cells[j, 3].Text != "" & !(Strings.Len(spr80U_Sheet1.Cells[j, 3].Text) == 15))
                {
                    validationErrorMessage = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(j + 1);
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80U";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // A cash donation total above 2000 is recorded; exactly 2000 passes.
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000d)
            {
                validationErrorMessage = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80U";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Part A Personal Information

            // Part A : General

            if (!cboStatus.Text.StartsWith("Firm"))
            {
                // The regime questions below are checked only when the status text does not start
                // with "Firm". For a firm, none of the checks in this block run.
                if (cboNewTaxRegime.Text == "")
                {
                    validationErrorMessage = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboNewTaxRegime";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The opting-out answer must be chosen before its follow-up branches below can say
                // anything useful. A blank answer skips all three follow-ups.
                if (cboOutNewTax.Text == "")
                {
                    validationErrorMessage = "PERSONAL INFORMATION : Have you exercised the option u/s 115BAC(6) of Opting out of new tax regime? (default is 'No')?";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboOutNewTax";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // blnNewTaxRegime is a form field not set in this method. These two checks require
                // the combo answer to agree with it. When the combo says Yes or No, at most one of
                // them can fire; when it is blank, neither fires.
                if (cboNewTaxRegime.Text == "Yes" & blnNewTaxRegime == false)
                {
                    validationErrorMessage = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboNewTaxRegime";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (cboNewTaxRegime.Text == "No" & blnNewTaxRegime == true)
                {
                    validationErrorMessage = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboNewTaxRegime";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Contains("Yes") matches any option text that includes Yes, while the branches
                // below test for exact text. When it matches, a blank acknowledgement number
                // (after Trim) or an unparseable filing date is enough to record the finding.
                if (cboOutNewTax.Text.Contains("Yes") && (Strings.Trim(txtForm10IEAAckNo.Text) == "" | !Information.IsDate(mskForm10IEADate.Text)))
                {
                    validationErrorMessage = "PERSONAL INFORMATION : If opted old tax regime then please furnish date of filing and Acknowledgement number of form 10-IEA. ";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskForm10IEADate";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The opting-out answer selects one of three follow-up combos: cbo1 for Yes, cbo2
                // for No, cbo3 for NA. Each follow-up must be answered, and the answer that
                // implies a Form 10-IEA filing also needs the matching acknowledgement number and
                // date.
                if (cboOutNewTax.Text == "Yes")
                {
                    if (cbo1.Text == "")
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : A) Select Do you wish to continue to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cbo1";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    // Here a "No" answer calls for the form details, the reverse of cbo2 and cbo3,
                    // where "Yes" does.
                    if (cbo1.Text == "No" && (Strings.Trim(txtForm10IEAAckNo1.Text) == "" | !Information.IsDate(mskForm10IEADate1.Text)))
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : A) Do you wish to continue to opt out of New Tax Regime for current assessment year if No Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskForm10IEADate1";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }

                // Applies the same pattern to cbo2 with its own acknowledgement box and date box
                // (suffix 2).
                if (cboOutNewTax.Text == "No")
                {
                    if (cbo2.Text == "")
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : B) Select Do you wish to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cbo2";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (cbo2.Text == "Yes" && (Strings.Trim(txtForm10IEAAckNo2.Text) == "" | !Information.IsDate(mskForm10IEADate2.Text)))
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : B) Do you wish to opt out of New Tax Regime for current assessment year if Yes Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskForm10IEADate2";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }

                // Applies the same pattern to cbo3 with suffix-3 boxes, for the NA answer.
                if (cboOutNewTax.Text == "NA")
                {
                    if (cbo3.Text == "")
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : C)Select Do you wish to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cbo3";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (cbo3.Text == "Yes" && (Strings.Trim(txtForm10IEAAckNo3.Text) == "" | !Information.IsDate(mskForm10IEADate3.Text)))
                    {
                        validationErrorMessage = "PERSONAL INFORMATION : C) Do you wish to opt out of New Tax Regime for current assessment year if Yes Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskForm10IEADate3";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Zero business income is recorded. Blank text counts too, because Val gives 0.
            if (Conversion.Val(txtBusinessIncome.Text) == 0d)
            {
                validationErrorMessage = "Income and Deduction  -- You are Showing Business Income Zero in this return.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtBusinessIncome";
                // The row is painted red at the current index before WriteErrorFile runs, which
                // sets this entry apart from the others in the sheet.
                sprValidation_Sheet1.Rows[rowCount].BackColor = System.Drawing.Color.Red;

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Capacity must be non-blank and contain a hyphen. Free text without a hyphen is
            // recorded even when it is not empty.
            if (cboCapacity.Text == "" | !cboCapacity.Text.Contains("-"))
            {
                validationErrorMessage = "Verfication: Please select Capacity in Verification.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboCapacity";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // For HUF status, any capacity other than exactly "K-Karta" is recorded. A HUF with a
            // blank capacity therefore gets both this entry and the previous one.
            if (cboCapacity.Text != "K-Karta" & cboStatus.Text == "HUF")
            {
                validationErrorMessage = "Verfication: Please select Capacity as 'K-Karta' in Verification.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboCapacity";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Name limits: first and middle names up to 25 characters each, surname required and
            // up to 75. Length counts characters, so a 26-character first name is recorded.
            if (txtFirstName.Text.Length > 25)
            {
                validationErrorMessage = "PartA Personal Information -  First name upto 25 character only.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtLastName";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtMiddleName.Text.Length > 25)
            {
                validationErrorMessage = "PartA Personal Information -  Middle name upto 25 character only.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtLastName";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The non-short-circuit | evaluates both tests; a blank surname is caught by the first
            // test and gets one entry.
            if (txtLastName.Text == "" | txtLastName.Text.Length > 75)
            {
                validationErrorMessage = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtLastName";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Presence check only; the PAN's format is not validated here.
            if (txtPAN.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtPAN";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress1.Text == "" | txtAddress1.Text.Length > 50)
            {
                validationErrorMessage = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress1";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress4.Text == "" | txtAddress4.Text.Length > 50)
            {
                validationErrorMessage = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress4";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtCity.Text == "" | txtCity.Text.Length > 50)
            {
                validationErrorMessage = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtCity";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress1.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress1.Text))
            {
                validationErrorMessage = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress1";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress2.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress2.Text))
            {
                validationErrorMessage = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress2";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress3.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress3.Text))
            {
                validationErrorMessage = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress3";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtAddress4.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress4.Text))
            {
                validationErrorMessage = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAddress4";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // State, country, PIN, mobile number and email are presence-only checks: any non-blank
            // text passes them.
            if (cboState.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboState";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (cboCountry.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  Country should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboCountry";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtPIN.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtPIN";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtMobileNo1.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtMobileNo1";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtEmail.Text == string.Empty)
            {
                validationErrorMessage = "PartA Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtEmail";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // A non-empty email goes to TPITRMod1.IsValidEmail. On success the box's back colour
            // is reset to white; on failure a finding is recorded and the colour is left as it is.
            // A blank email was already recorded above and is skipped here.
            if (txtEmail.Text != "")
            {
                if (!TPITRMod1.IsValidEmail(txtEmail.Text))
                {
                    validationErrorMessage = "Part-A General  --Please Enter a valid Email Address 1";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtEmail";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
                else
                {
                    txtEmail.BackColor = System.Drawing.Color.White;
                }
            }

            // The secondary email is optional. It is checked and recoloured the same way only when
            // present.
            if (txtEmailAddressSec.Text != "")
            {
                if (!TPITRMod1.IsValidEmail(txtEmailAddressSec.Text))
                {
                    validationErrorMessage = "Part-A General  --Please Enter a valid Email Address 2";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtEmailAddressSec";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
                else
                {
                    txtEmailAddressSec.BackColor = System.Drawing.Color.White;
                }
            }

            // An acknowledgement number longer than 15 characters is recorded. Blank is allowed
            // here and is required only for revised returns further down.
            if (Strings.Len(txtAcknowNo.Text) > 15)
            {
                validationErrorMessage = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character";
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAcknowNo";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // UCase makes the country comparison case-insensitive. Outside India the zip code must
            // be exactly 8 characters, so "1234567" is recorded. For India nothing is checked
            // here.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & !(Strings.Len(txtZipCode.Text) == 8))
            {
                validationErrorMessage = "Part A Personal Information  --  Enter 8 digit zip code .";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtZipCode";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The date of birth must parse as a date in the current culture; its value is not
            // range-checked.
            if (!Information.IsDate(mskDOB.Text))
            {
                validationErrorMessage = "PartA Personal Information  --  Date of Birth should not be valid date";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskDOB";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Representative details are required only when the flag combo reads exactly "Yes".
            // Name, address and capacity must be non-blank, and a non-blank representative PAN
            // must pass TPITRMod1.ValidatePAN.
            if (cboAsseseeRepFlg.Text == "Yes")
            {
                if (txtReprName.Text == "")
                {
                    validationErrorMessage = "FILING STATUS : Name of representative should not be blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtReprName";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (txtReprAddress.Text == "")
                {
                    validationErrorMessage = "FILING STATUS : Address of representative should not be blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtReprAddress";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (cboRepCapacity.Text == "")
                {
                    validationErrorMessage = "FILING STATUS : Capacity of representative should not be blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtReprAddress";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The non-short-circuit & means ValidatePAN is called even on blank text. The
                // emptiness test then discards that result, so a blank PAN passes.
                if (!TPITRMod1.ValidatePAN(mskReprPAN.Text) & mskReprPAN.Text != "")
                {
                    validationErrorMessage = "FILING STATUS : Please Check the PAN of Representative";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "mskReprPAN";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Part A : Employer Category

            if (cboEmployerCategory.Text == string.Empty)
            {
                // Employer category is required for every status, independent of the
                // salary-related checks that also read it.
                validationErrorMessage = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboEmployerCategory";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Professional tax above zero is recorded when the employer category is the NA option.
            // This pairs with the earlier salary check on the same category.
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal16iiiDed.Text) > 0d)
            {
                validationErrorMessage = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboEmployerCategory";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The Seventh-proviso question must be answered; any chosen value passes.
            if (cboSevenProvo.Text == "")
            {
                validationErrorMessage = "General Info - Are you filing return of income under Seventh proviso to section 139(1)" + " but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboSevenProvo";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The high-value transaction follow-ups are examined only when cboElectric reads
            // "Yes". With any other value, none of the checks in this block run.
            if (cboElectric.Text == "Yes")
            {
                if (cboDiposited1Crore.Text == "" | cboTravelExpenses.Text == "" | cboElectric.Text == "")
                {
                    validationErrorMessage = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a" + " foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboElectric";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Each Yes answer needs its amount at or above a threshold: 10000000 for deposits,
                // 200000 for foreign travel and 100000 for electricity. For example, a deposit
                // answer of Yes with 9500000 is recorded, while exactly 10000000 passes.
                if (cboDiposited1Crore.Text == "Yes" & Conversion.Val(txtDiposited1Crore.Text) < 10000000d)
                {
                    validationErrorMessage = "General Info - deposited amount exceeding Rs. 1 crore.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboElectric";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (cboTravelExpenses.Text == "Yes" & Conversion.Val(txtTravelExpenses.Text) < 200000d)
                {
                    validationErrorMessage = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboTravelExpenses";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (cboElectric.Text == "Yes" & Conversion.Val(txtElectric.Text) < 100000d)
                {
                    validationErrorMessage = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtElectric";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // 'Part A :FILING STATUS

            if (cboStatus.Text == string.Empty)
            {
                // Status must be chosen. Several earlier checks compare against its text, so a
                // blank status also changes their outcome.
                validationErrorMessage = "PartA Personal Information  --  Status should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboStatus";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Only for this exact return-code text, the original acknowledgement number (trimmed)
            // and the original filing date must both be present.
            if (cboReturnCode.Text == "17-Revised Return-139(5)")
            {
                if (Strings.Trim(txtAcknowNo.Text) == "")
                {
                    validationErrorMessage = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtAcknowNo";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (!Information.IsDate(txtRetDate.Text))
                {
                    validationErrorMessage = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtRetDate";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // The return section and type presence checks run whatever the revised-return block
            // above found.
            if (cboReturnCode.Text == string.Empty)
            {
                validationErrorMessage = "PartA Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboReturnCode";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (cboReturnType.Text == string.Empty)
            {
                validationErrorMessage = "PartA Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboReturnType";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Records an entry when the return type is Original and the return-code combo holds
            // exactly the literal given here.
            if (cboReturnType.Text == "Original" & cboReturnCode.Text == "17-Revised 139(5)")
            {
                validationErrorMessage = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 0;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboReturnType";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Presumptive
            short j2;

            // Checks each vehicle row of the 44AE grid. The registration is required and limited
            // to 10 characters, the ownership type is required, and a minimum-income rule applies
            // to heavier entries.
            for (j2 = 0; j2 <= spr44AE_Sheet1.NonEmptyRowCount - 1; j2 += 1)
            {
                if (spr44AE_Sheet1.Cells[j2, 0].Text == "" | spr44AE_Sheet1.Cells[j2, 0].Text.Length > 10)
                {
                    validationErrorMessage = "Schedule BP : Enter Vehicle Registration No. upto 10 Character.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr44AE";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr44AE_Sheet1.Cells[j2, 1].Text == "")
                {
                    validationErrorMessage = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr44AE";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Applies only when column 2 exceeds 12. Column 4 must then be at least column 2 ×
                // column 3 × 1000. For example, 15 and 10 give 150000, so 140000 in column 4 is
                // recorded and 150000 passes.
                if (Conversion.Val(spr44AE_Sheet1.Cells[j2, 2].Value) > 12d & Conversion.Val(spr44AE_Sheet1.Cells[j2, 4].Value) < Conversion.Val(Conversion.Val(spr44AE_Sheet1.Cells[j2, 2].Value) * Conversion.Val(spr44AE_Sheet1.Cells[j2, 3].Value) * 1000d))
                {
                    validationErrorMessage = "Schedule BP : Presemptive income should be more than" + " of (Tonnage * Month * 1000)";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr44AE";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Compares the last row index, not the row count, with 10. Eleven filled rows give an
            // index of 10 and pass; twelve give 11 and are recorded.
            if ((spr44AE_Sheet1.NonEmptyRowCount - 1) > 10)
            {
                validationErrorMessage = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr44AE";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Other sources Other sources Income
            sumTo17a = 0;
            // Both scratch totals are reset before the Other Sources pass, because the Chapter
            // VI-A loop below reads exactly what this pass leaves in them.
            sumTo17c = 0;

            short i1;
            // Savings interest goes into both totals; deposit interest goes only into sumTo17c.
            // For example, 8000 of savings and 20000 of deposit interest leave sumTo17a = 8000 and
            // sumTo17c = 28000. Matching is binary and case-sensitive on the full description
            // text.
            for (i1 = 0; i1 <= sprOS_Sheet1.NonEmptyRowCount - 1; i1 += 1)
            {
                if (Operators.CompareString(sprOS_Sheet1.Cells[i1, 0].Text, "Interest from Saving Account", false) == 0)
                {
                    sumTo17a += Conversion.Val(sprOS_Sheet1.Cells[i1, 2].Value);
                    sumTo17c += Conversion.Val(sprOS_Sheet1.Cells[i1, 2].Value);
                }
                else if (Operators.CompareString(sprOS_Sheet1.Cells[i1, 0].Text, "Interest from Deposit(Bank/Post Office/Cooperative Society)", false) == 0)
                {
                    sumTo17c += Conversion.Val(sprOS_Sheet1.Cells[i1, 2].Value);
                }
                else if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i1, 0].Value, "DIV", false) && Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value) != Conversion.Val(sprOS_Sheet1.Cells[i1, 2].Value))
                {
                    // Each dividend row (Value "DIV") must equal the sum of columns 1 to 5 in row
                    // 0 of the accrual grid. For example, quarters 1000, 2000, 0, 500 and 0 sum to
                    // 3500, so a dividend of 4000 is recorded. Every DIV row is compared with the
                    // same row-0 total.
                    validationErrorMessage = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprOS";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Check for the Chalpter VIA Validations
            double totDeduct80CCDEmployer = 0;
            double totDed = 0;
            // Counts positive 80TTA and 80TTB rows that reached the last branches of the chain
            // below. After the loop, two or more such rows trigger one combined finding.
            int intSec80TTAorTTB = 0;
            // Second pass over the deduction grid. Each row first gets the blank-code and 80D
            // checks, then at most one branch of the if/else-if chain that starts at 80G. For any
            // row, the first matching branch hides all later ones.
            for (k = 0; k <= sprDeduction_Sheet1.NonEmptyRowCount - 1; k += 1)
            {
                // validation for deduction
                if (sprDeduction_Sheet1.Cells[k, 0].Text == "")
                {
                    validationErrorMessage = "Chapter VIA Deduction : Select Section code in row no. " + (k + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // section 80D
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80D", false) == 0)
                {
                    // The 80D amount in column 2 may not exceed txtEligibleAmountOfDedn; an equal
                    // amount passes.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > Conversion.Val(this.txtEligibleAmountOfDedn.Text))
                    {
                        validationErrorMessage = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    // A positive 80D claim needs both senior-citizen combos answered. Either one
                    // left blank is enough to record the finding.
                    if (Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > 0d && (cboSeniorCitizenFlag.Text == "" || cboParentsSeniorCitizenFlag.Text == ""))
                    {
                        validationErrorMessage = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "cboParentsSeniorCitizenFlag";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }

                if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80G", false) == 0)
                {
                    // Compares the cell's object Value with a double using VB object comparison,
                    // not Val. The cell content is converted by VB rules before being compared
                    // with the eligible 80G total.
                    if (Operators.ConditionalCompareObjectNotEqual(sprDeduction_Sheet1.Cells[k, 2].Value, Conversion.Val(this.txtTotEligibleDonat80G.Text), false))
                    {
                        validationErrorMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
                // Defered Case
                else if (Operators.CompareString(cboReturnCode.Text, "12-After due date-139(4)", false) == 0)
                {
                    // With this belated-return code, every row that is not 80G takes this branch.
                    // The 80TTA, 80TTB and 80CCD checks and the TTA/TTB counting are then never
                    // reached for those rows. The list of restricted sections is held by
                    // TPITRMod1.BeforeDueDateSction.
                    if (TPITRMod1.BeforeDueDateSction(sprDeduction_Sheet1.Cells[k, 0].Text))
                    {
                        validationErrorMessage = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date.";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
                // section 80TTA
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80TTA", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > 0d & sumTo17a == 0d)
                {
                    // Relies on sumTo17a still holding the savings-interest total from the Other
                    // Sources pass. A positive 80TTA claim with no savings interest is recorded.
                    // The & operators evaluate every part of the condition.
                    validationErrorMessage = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
                // section 80TTB
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80TTB", false) == 0 & Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > sumTo17c)
                {
                    // An 80TTB amount larger than savings plus deposit interest (sumTo17c) is
                    // recorded. For example, a claim of 50000 against 28000 of interest is
                    // recorded.
                    validationErrorMessage = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
                // section 80CCDEmployeeOrSE
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80CCDEmployeeOrSE", false) == 0 & (Conversion.Val(this.txtSal.Text) * 0.1d + 10d) < Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))
                {
                    // The claim must exceed both limits, each 10% of salary plus 10: gross
                    // (txtSal) on the branch test, net (txtSalNet) here. For example, 500000 gross
                    // gives 50010 and 450000 net gives 45010, so a 60000 claim is recorded, while
                    // 48000 fails the outer test and falls through.
                    if ((Conversion.Val(this.txtSalNet.Text) * 0.1d + 10d) < Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))
                    {
                        validationErrorMessage = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
                // section 80CCDEmployer
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80CCDEmployer", false) == 0)
                {
                    // Under the old regime, government employers get 14% of net salary and others
                    // 10%; under the new regime, 14% applies to all. Each limit has 10 added. For
                    // example, 400000 net at 14% gives 56010: a claim of 56010 passes and 56011 is
                    // recorded.
                    if (blnNewTaxRegime == false)
                    {
                        if (Operators.CompareString(cboEmployerCategory.Text, "State Government : SGOV", false) == 0 | Operators.CompareString(cboEmployerCategory.Text, "Central Government : CGOV", false) == 0)
                        {
                            if ((Conversion.Val(this.txtSalNet.Text) * 0.14d + 10d) < Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))
                            {
                                validationErrorMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                                WriteErrorFile(rowCount, validationErrorMessage);
                                rowCount += 1;
                            }
                        }
                        else if ((Conversion.Val(this.txtSalNet.Text) * 0.1d + 10d) < Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))
                        {
                            validationErrorMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                            sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                            WriteErrorFile(rowCount, validationErrorMessage);
                            rowCount += 1;
                        }
                    }
                    else if ((Conversion.Val(this.txtSalNet.Text) * 0.14d + 10d) < Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))
                    {
                        validationErrorMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80TTA", false) == 0 && Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > 0d)
                {
                    // Only 80TTA rows that passed the earlier 80TTA check reach here, and only for
                    // return codes other than the belated one; the 80TTB branch below works the
                    // same way.
                    intSec80TTAorTTB = intSec80TTAorTTB + 1;
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[k, 0].Text, "80TTB", false) == 0 && Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value) > 0d)
                {
                    intSec80TTAorTTB = intSec80TTAorTTB + 1;
                }

                totDed += Conversion.Val(sprDeduction_Sheet1.Cells[k, 1].Value);
                totDeduct80CCDEmployer += Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value);
            }

            // One positive 80TTA row and one positive 80TTB row give a count of 2, and this entry
            // is recorded once after the loop.
            if (intSec80TTAorTTB >= 2)
            {
                validationErrorMessage = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident).";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 2;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprDeduction";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            short j1;
            // Check For Bank Account Detail
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                // A bank grid with no filled rows gives this single finding, and the per-row
                // checks are skipped.
                validationErrorMessage = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }
            else
            {
                sumTo17a = 0;

                // Each filled bank row is checked for IFSC shape, bank name, numeric account
                // number and account type.
                for (j1 = 0; j1 <= sprSchBA_Sheet1.NonEmptyRowCount - 1; j1 += 1)
                {
                    // Mid is one-based, so this takes the fifth IFSC character and requires "0";
                    // "ABCD0123456" passes. A blank cell gives "" from Mid, so it is recorded both
                    // here and by the blank check below.
                    if (Operators.CompareString(Strings.Mid(sprSchBA_Sheet1.Cells[j1, 0].Text, 5, 1), "0", false) != 0)
                    {
                        validationErrorMessage = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " + (j1 + 1).ToString();
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprSchBA_Sheet1.Cells[j1, 0].Text == "")
                    {
                        validationErrorMessage = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + (j1 + 1).ToString();
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprSchBA_Sheet1.Cells[j1, 1].Text == "")
                    {
                        validationErrorMessage = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " + (j1 + 1).ToString();
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    // The account number must be non-blank and accepted by IsNumeric. Both tests
                    // run because of the non-short-circuit |, and text such as "12-34" is
                    // recorded.
                    if (sprSchBA_Sheet1.Cells[j1, 2].Text == "" | !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[j1, 2].Text))
                    {
                        validationErrorMessage = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " + (j1 + 1).ToString();
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (sprSchBA_Sheet1.Cells[j1, 3].Text == "")
                    {
                        validationErrorMessage = "Please Provide Select Type of account in Bank Detail Row No. " + (j1 + 1).ToString();
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSchBA";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }
            }

            // Reset before gathering retirement-benefit income. It is refilled only when 89A
            // relief is claimed, so with no relief it stays zero and the accrual check below is
            // skipped.
            sumTo17a = 0;
            short i3;// Other Sources

            if (Conversion.Val(this.txtIncreliefus89AOS.Text) > 0d)
            {
                // Scans from index NonEmptyRowCount down to 0 and adds column 2 of rows whose
                // Value is "NOT89A".
                for (i3 = (short)sprOS_Sheet1.NonEmptyRowCount; i3 >= 0; i3 += -1)
                {
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i3, 0].Value, "NOT89A", false))
                    {
                        sumTo17a += Conversion.Val(sprOS_Sheet1.Cells[i3, 2].Value);
                    }
                }

                // Relief above the gathered income is recorded. For example, income of 30000 with
                // relief of 35000 is recorded.
                if (sumTo17a < Conversion.Val(this.txtIncreliefus89AOS.Text))
                {
                    validationErrorMessage = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income" + " from retirement benefit account maintained in a notified country u/s 89A.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtIncreliefus89AOS";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // When retirement income exists, columns 1 to 5 of row 1 of the accrual grid must
            // equal that income less the claimed relief. For example, 30000 of income and 5000 of
            // relief require quarters summing to 25000. The comparison is exact on doubles.
            if (sumTo17a > 0d && Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value) != sumTo17a - Conversion.Val(this.txtIncreliefus89AOS.Text))
            {
                validationErrorMessage = "Other Sources : retirement benefit in Other Sources should be equal to sum of" + " 'Quarterly breakup of retirement benefit'";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprOS";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Salary counterpart of the check above: relief may not exceed the notified-country
            // salary, and an equal amount passes.
            if (Conversion.Val(this.txtSalNotified89A.Text) < Conversion.Val(this.txtIncreliefus89A.Text))
            {
                validationErrorMessage = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from" + " retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtIncreliefus89A";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Salary Section
            short j3;
            // Every filled salary-allowance row needs a chosen item in column 0.
            for (j3 = 0; j3 <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; j3 += 1)
            {
                if (sprSalAllowance_Sheet1.Cells[j3, 0].Text == "")
                {
                    validationErrorMessage = "Salary Detail: Select item from list in salary allowances in row no. " + (j3 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprSalAllowance";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // The standard-deduction cap depends on blnNewTaxRegime: 75000 under the new regime
            // and 50000 otherwise. For example, 60000 passes under the new regime and is recorded
            // under the old one.
            if (blnNewTaxRegime)
            {
                if (Conversion.Val(this.txtSal16iaDed.Text) > 75000d)
                {
                    validationErrorMessage = "Salary Detail:New tax regime Standard deduction upto 75 thousand only.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtSal16iaDed";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }
            else if (Conversion.Val(this.txtSal16iaDed.Text) > 50000d)
            {
                validationErrorMessage = "Salary Detail: Old tax regime Standard deduction upto 50 thousand only.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtSal16iaDed";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Entertainment allowance and professional tax are each capped at 5000; exactly 5000
            // passes.
            if (Conversion.Val(this.txtSal16iiDed.Text) > 5000d)
            {
                validationErrorMessage = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtSal16iiDed";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (Conversion.Val(this.txtSal16iiiDed.Text) > 5000d)
            {
                validationErrorMessage = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtSal16iaDed";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Other Sources
            short j4;
            // A positive 57(iia) family-pension deduction is allowed only when the status is
            // exactly "Individual".
            if (Conversion.Val(this.txtDed57iia.Text) > 0d & Operators.CompareString(cboStatus.Text, "Individual", false) != 0)
            {
                validationErrorMessage = "Other Sources Detail: Family pension allowed in case of Individual.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtDed57iia";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Exempt-income rows need a nature in column 0. Agricultural rows are limited by
            // amount, and "Any Other" rows need a description in column 1.
            for (j4 = 0; j4 <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; j4 += 1)
            {
                if (sprExemptIncome_Sheet1.Cells[j4, 0].Text == "")
                {
                    validationErrorMessage = "Other Exemption  --  Select Nature of Income in Row No." + (j4 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprExemptIncome";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // A row is recorded when its Value equals "AGRI" and column 2 exceeds 5001: 5001
                // passes and 5002 is recorded. The two results are combined with AndObject and
                // then converted to Boolean.
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[j4, 0].Value, "AGRI", false), (object)(Conversion.Val(this.sprExemptIncome_Sheet1.Cells[j4, 2].Value) > 5001d))))
                {
                    validationErrorMessage = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprExemptIncome";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[j4, 0].Text, "Any Other", false) == 0 & Operators.CompareString(sprExemptIncome_Sheet1.Cells[j4, 1].Text, "", false) == 0)
                {
                    validationErrorMessage = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" + (j4 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprExemptIncome";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // The advance-tax total must equal advance tax paid plus self-assessment tax paid
            // exactly. For example, 10000 + 5000 against a total of 14000 is recorded.
            if (Conversion.Val(this.txtTotAdvTxAmt.Text) != Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text))
            {
                validationErrorMessage = "Taxes Paid  --  Total of Adv.Tax and SATax " + " should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 3;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTotAdvTxAmt";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The TDS total must equal salary TDS, plus other TDS claimed, plus 26QC TDS.
            if (Conversion.Val(this.txtTDSPaid.Text) != Conversion.Val(this.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(this.txtTotAmtClaimed.Text) + Conversion.Val(this.txtTDS26QC.Text))
            {
                validationErrorMessage = "Taxes Paid  --  Total of TDS" + " should be equal to Total of Amount of TDS16A and TDS16AB";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 3;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTDSPaid";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The TCS paid box must equal the schedule TCS total.
            if (Conversion.Val(this.txtTCSPaid.Text) != Conversion.Val(this.txtTCSTotAmtClaimed.Text))
            {
                validationErrorMessage = "Taxes Paid  --  Total of TCS" + " should be equal to Total of Amount of Schedule TCS";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 3;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTCSPaid";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The verification name, father's name, place and PAN are presence-only checks.
            if (txtFullName.Text == string.Empty)
            {
                validationErrorMessage = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtFullName";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtFatherName.Text == string.Empty)
            {
                validationErrorMessage = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtFatherName";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtFormPlace.Text == string.Empty)
            {
                validationErrorMessage = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtFormPlace";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (txtVerificationPAN.Text == string.Empty)
            {
                validationErrorMessage = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 4;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtVerificationPAN";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Reporting Section
            short j6;
            // For each GST row, a zero or blank outward-supply value (column 1) and a GSTIN
            // shorter than 10 characters are each recorded.
            for (j6 = 0; j6 <= sprGST_Sheet1.NonEmptyRowCount - 1; j6 += 1)
            {
                if (Conversion.Val(this.sprGST_Sheet1.Cells[j6, 1].Value) == 0d)
                {
                    validationErrorMessage = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " + (j6 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprGST";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Strings.Len(sprGST_Sheet1.Cells[j6, 0].Text) < 10)
                {
                    validationErrorMessage = "GST Details - Enter valid GST no in row No. " + (j6 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprGST";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            bool blnNature44AD = false;
            bool blnNature44ADA = false;
            bool blnNature44AE = false;
            short j7;
            // Checks nature-of-business rows and notes which presumptive sections appear, for the
            // cross-checks after the loop.
            for (j7 = 0; j7 <= sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1; j7 += 1)
            {
                // A code of two characters or fewer counts as not chosen. The section code is
                // required, and the description is capped at 75 characters.
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[j7, 0].Text) <= 2)
                {
                    validationErrorMessage = "Select Nature of Business Code in row No. " + (j7 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprNatureOfBusiness_Sheet1.Cells[j7, 1].Text == "")
                {
                    validationErrorMessage = "Name of Business in row no " + (j7 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprNatureOfBusiness_Sheet1.Cells[j7, 3].Text == "")
                {
                    validationErrorMessage = "Nature of Business Code is select section code in row no " + (j7 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[j7, 2].Text) > 75)
                {
                    validationErrorMessage = "Enter Description upto 75 Character in Nature of Business row no " + (j7 + 1).ToString();
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Exact, case-sensitive match on the section text. A row sets at most one of the
                // three flags.
                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[j7, 3].Text, "44AD", false) == 0)
                {
                    blnNature44AD = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[j7, 3].Text, "44ADA", false) == 0)
                {
                    blnNature44ADA = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[j7, 3].Text, "44AE", false) == 0)
                {
                    blnNature44AE = true;
                }
            }

            // Income under a presumptive section with no matching nature-of-business row is
            // recorded. 44AD is read from txtTotal44AD here; 44ADA and 44AE follow below.
            if (Conversion.Val(txtTotal44AD.Text) > 0d & blnNature44AD == false)
            {
                validationErrorMessage = "Business Income 44AD is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // 44ADA presence is read from gross receipts in txtGTO44ADA.
            if (Conversion.Val(txtGTO44ADA.Text) > 0d & blnNature44ADA == false)
            {
                validationErrorMessage = "Business Income 44ADA is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // For 44AE, any filled row in the vehicle grid counts as income being present.
            if (spr44AE_Sheet1.NonEmptyRowCount > 0 & blnNature44AE == false)
            {
                validationErrorMessage = "Business Income 44AE is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprNatureOfBusiness";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            short j8;
            // Each challan row needs a BSR code, a parseable deposit date and a challan serial
            // number.
            for (j8 = 0; j8 <= sprTaxPayment_Sheet1.NonEmptyRowCount - 1; j8 += 1)
            {
                // Trim is applied for the length test but not for the blank test. "  12345  "
                // trims to 5 characters and is recorded, since 7 are required.
                if (sprTaxPayment_Sheet1.Cells[j8, 1].Text == "" | Strings.Len(Strings.Trim(sprTaxPayment_Sheet1.Cells[j8, 1].Text)) < 7)
                {
                    validationErrorMessage = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + Conversions.ToString(j8 + 1) + " of Schedule IT. BSR Code shoulde be 7 digit code." + " If not applicable leave the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTaxPayment";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // An unparseable date is recorded here. The range checks below then skip the row,
                // so it gets only this entry.
                if (!Information.IsDate(sprTaxPayment_Sheet1.Cells[j8, 2].Text))
                {
                    validationErrorMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(j8 + 1) + " of Schedule IT. If not applicable leave" + " the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTaxPayment";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Information.IsDate(sprTaxPayment_Sheet1.Cells[j8, 2].Text))
                {
                    // The cutoff literal is parsed with Conversions.ToDate, which follows the
                    // current culture. Advance Tax rows dated after the cutoff are recorded here,
                    // and SA Tax rows dated before it below. A row dated exactly on the cutoff
                    // passes both.
                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[j8, 0].Text, "Advance Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[j8, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) > 0)
                    {
                        validationErrorMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(j8 + 1) + " of Schedule IT.Adv Tax date of deposit should be between" + " 01/04/2024 and 31/03/2025.";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTaxPayment";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }

                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[j8, 0].Text, "SA Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[j8, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) < 0)
                    {
                        validationErrorMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(j8 + 1) + " of Schedule IT. SA Tax date of deposit" + " should be after 31/03/2025 for A.Y 2025-26";
                        sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTaxPayment";

                        WriteErrorFile(rowCount, validationErrorMessage);
                        rowCount += 1;
                    }
                }

                // The challan serial number must be 1 to 5 characters; "123456" is recorded.
                if (sprTaxPayment_Sheet1.Cells[j8, 3].Text == "" | Strings.Len(sprTaxPayment_Sheet1.Cells[j8, 3].Text) > 5)
                {
                    validationErrorMessage = "Tax Payments-Row(" + Conversions.ToString(j8 + 1) + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTaxPayment";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // j6, the GST loop index, is reused here as this loop's upper bound. Later sections do
            // the same with earlier indexes, and each bound is set just before its loop.
            j6 = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);

            short j9;

            // TDS on Salary
            for (j9 = 0; j9 <= j6; j9 = (short)(j9 + 1))
            {
                // The employer TAN and name are required on every salary TDS row.
                if (sprTDSOnSalary_Sheet1.Cells[j9, 0].Text == string.Empty)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j9 + 1) + ")  --  TAN of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnSalary";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprTDSOnSalary_Sheet1.Cells[j9, 1].Text == string.Empty)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j9 + 1) + ")  --  Name of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnSalary";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // TDS Other than Salary
            sumTo17a = 0;
            sumTo17c = 0;
            j9 = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
            short j10;

            // For other-than-salary TDS rows, the deductor TAN is required, the income head
            // (column 6) and section (column 8) must be chosen, and a negative gross (column 5) is
            // recorded.
            for (j10 = 0; j10 <= j9; j10 = (short)(j10 + 1))
            {
                if (sprTDSOnOthThanSal_Sheet1.Cells[j10, 0].Text == string.Empty)
                {
                    validationErrorMessage = "TDS Other than Salary-Row(" + Conversions.ToString(j10 + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // A positive column-2 amount needs a non-zero year in column 1. Blank text reads
                // as 0 through Val.
                if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[j10, 2].Value) > 0d & Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[j10, 1].Value) == 0d)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j10 + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprTDSOnOthThanSal_Sheet1.Cells[j10, 6].Text == "")
                {
                    validationErrorMessage = "TDS-Row(" + Conversion.Val(j10 + 1) + ")  select Income head.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprTDSOnOthThanSal_Sheet1.Cells[j10, 8].Text == "")
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j10 + 1) + ")  select Section code.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[j10, 5].Value) < 0d)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j10 + 1) + ")  Gross Amount Negative not alllowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            sumTo17a = 0;
            sumTo17c = 0;
            j10 = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
            short j5;
            // Sums gross amounts by income-head text: "from Exempt Income" into sumTo17a and "from
            // House Property" into sumTo17c.
            for (j5 = 0; j5 <= j10; j5 = (short)(j5 + 1))
            {
                if (sprTDSOnOthThanSal_Sheet1.Cells[j5, 6].Text == "from Exempt Income")
                {
                    sumTo17a += Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[j5, 5].Value);
                }

                if (sprTDSOnOthThanSal_Sheet1.Cells[j5, 6].Text == "from House Property")
                {
                    sumTo17c += Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[j5, 5].Value);
                }
            }

            // Each total is compared with its income box. For example, 120000 of house-property
            // gross against 100000 of rent is recorded by the second check.
            if (sumTo17a > Conversion.Val(this.txtExemptOth.Text))
            {
                validationErrorMessage = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            if (sumTo17c > Conversion.Val(this.txtHPRent.Text))
            {
                validationErrorMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDSOnOthThanSal";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            sumTo17a = 0;
            j9 = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            short j11;
            // 26QC rows use a shifted layout: year in column 2, amount in column 3, gross in
            // column 6, income head in column 7 and section in column 9.
            for (j11 = 0; j11 <= j9; j11 = (short)(j11 + 1))
            {
                if (sprTDS26QC_Sheet1.Cells[j11, 0].Text == string.Empty)
                {
                    validationErrorMessage = "TDS Other than Salary-Row(" + Conversions.ToString(j11 + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Conversion.Val(sprTDS26QC_Sheet1.Cells[j11, 3].Value) > 0d & Conversion.Val(sprTDS26QC_Sheet1.Cells[j11, 2].Value) == 0d)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j11 + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprTDS26QC_Sheet1.Cells[j11, 7].Text == "")
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j11 + 1) + ")  select Income head.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Conversion.Val(sprTDS26QC_Sheet1.Cells[j11, 6].Value) < 0d)
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j11 + 1) + ")  ross Amount Negative not allowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Rows whose head Value is "HP" add their gross to sumTo17a. That total is checked
                // against rent after the loop, separately from the previous grid's house-property
                // total.
                if (Operators.ConditionalCompareObjectEqual(sprTDS26QC_Sheet1.Cells[j11, 7].Value, "HP", false))
                {
                    sumTo17a += Conversion.Val(sprTDS26QC_Sheet1.Cells[j11, 6].Value);
                }

                if (sprTDS26QC_Sheet1.Cells[j11, 9].Text == "")
                {
                    validationErrorMessage = "TDS-Row(" + Conversions.ToString(j11 + 1) + ")  select Section code.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            if (sumTo17a > Conversion.Val(this.txtHPRent.Text))
            {
                validationErrorMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTDS26QC";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // TCS
            j11 = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
            short j12;
            // The collector's TAN and name are required on every TCS row.
            for (j12 = 0; j12 <= j11; j12 = (short)(j12 + 1))
            {
                if (sprTCS_Sheet1.Cells[j12, 0].Text == string.Empty)
                {
                    validationErrorMessage = "TCS - Row(" + Conversions.ToString(j12 + 1) + ")  --  TAN of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTCS";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (sprTCS_Sheet1.Cells[j12, 1].Text == string.Empty)
                {
                    validationErrorMessage = "TCS - Row(" + Conversions.ToString(j12 + 1) + ")  --  Name of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "sprTCS";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // 80GA-100% deduction without qualifying limit
            j12 = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
            short j13;
            // Loops over the 80GA rows only. The cash checks also read the same row index of the
            // 80GB, 80GC and 80GD grids, so those grids are examined only up to the 80GA row
            // count.
            for (j13 = 0; j13 <= j12; j13 = (short)(j13 + 1))
            {
                // Cash in column 7 above 2000 is recorded. The cell Value is compared as an object
                // under VB rules, so exactly 2000 passes.
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[j13, 7].Value, 2000, false))
                {
                    validationErrorMessage = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[j13, 7].Value, 2000, false))
                {
                    validationErrorMessage = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[j13, 7].Value, 2000, false))
                {
                    validationErrorMessage = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[j13, 7].Value, 2000, false))
                {
                    validationErrorMessage = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // The donee's name, address, city, state, PIN and PAN are each required. The same
                // pattern repeats for the 80GB, 80GC and 80GD grids below.
                if (spr80GA_Sheet1.Cells[j13, 0].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GA_Sheet1.Cells[j13, 1].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GA_Sheet1.Cells[j13, 2].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GA_Sheet1.Cells[j13, 3].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GA_Sheet1.Cells[j13, 4].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GA_Sheet1.Cells[j13, 5].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j13 + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Exact string comparison. Two blank values are equal, so a blank donee PAN with a
                // blank verification PAN records this entry as well as the blank-PAN entry.
                if (spr80GA_Sheet1.Cells[j13, 5].Text == txtVerificationPAN.Text)
                {
                    validationErrorMessage = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GA";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }
            // 80GB-50% deduction without qualifying limit
            j13 = (short)(spr80GB_Sheet1.NonEmptyRowCount - 1);
            short j14;
            // Runs the same checks over the 80GB grid, with its bound taken from its own row
            // count.
            for (j14 = 0; j14 <= j13; j14 = (short)(j14 + 1))
            {
                if (spr80GB_Sheet1.Cells[j14, 0].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GB_Sheet1.Cells[j14, 1].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GB_Sheet1.Cells[j14, 2].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GB_Sheet1.Cells[j14, 3].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GB_Sheet1.Cells[j14, 4].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GB_Sheet1.Cells[j14, 5].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j14 + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                // Same donee-versus-verification PAN comparison for the 80GB grid.
                if (spr80GB_Sheet1.Cells[j14, 5].Text == txtVerificationPAN.Text)
                {
                    validationErrorMessage = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GB";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // 80GC-100% deduction subject to qualifying limit
            j14 = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
            short j15;
            // Runs the same checks over the 80GC grid.
            for (j15 = 0; j15 <= j14; j15 = (short)(j15 + 1))
            {
                if (spr80GC_Sheet1.Cells[j15, 0].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 1].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 2].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 3].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 4].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 5].Text == string.Empty)
                {
                    validationErrorMessage = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j15 + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GC_Sheet1.Cells[j15, 5].Text == txtVerificationPAN.Text)
                {
                    validationErrorMessage = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GC";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // 80GD-50% deduction subject to qualifying limit
            j15 = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
            short j16;
            // Runs the same checks over the 80GD grid.
            for (j16 = 0; j16 <= j15; j16 = (short)(j16 + 1))
            {
                if (spr80GD_Sheet1.Cells[j16, 0].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deductionsubject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 1].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 2].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 3].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 4].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 5].Text == string.Empty)
                {
                    validationErrorMessage = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j16 + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }

                if (spr80GD_Sheet1.Cells[j16, 5].Text == txtVerificationPAN.Text)
                {
                    validationErrorMessage = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[rowCount, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[rowCount, 1].Tag = "spr80GD";

                    WriteErrorFile(rowCount, validationErrorMessage);
                    rowCount += 1;
                }
            }

            // Recorded when total income is zero or blank while the tax-payable-income box is
            // positive.
            if (Conversion.Val(this.txtTotalIncome.Text) == 0d & Conversion.Val(this.txtTaxPayableIncome.Text) > 0d)
            {
                validationErrorMessage = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTotalIncome";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Any positive tax payable is recorded like any other finding. The closing branch for
            // a generated file also warns about it.
            if (Conversion.Val(this.txtTaxPayable.Text) > 0d)
            {
                validationErrorMessage = "Tax Payable is available.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTaxPayable";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Check for Presumptive Section
            if (Math.Round((Conversion.Val(this.txtGTOother.Text) + Conversion.Val(this.txtGTOCash.Text)) * 0.08d) > Conversion.Val(this.txtGTO8Per.Text))
            {
                // The presumptive income must be at least 8% of non-digital turnover (other plus
                // cash), rounded with Math.Round's default half-to-even rule. For example, 1250000
                // gives 100000, so 95000 declared is recorded.
                validationErrorMessage = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGrossInc44AD";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Sets a 6% floor for digital receipts. For example, 500000 gives 30000, so 29000
            // declared is recorded.
            if (Math.Round(Conversion.Val(this.txtGTOaccount.Text) * 0.06d) > Conversion.Val(this.txtGTO6Per.Text))
            {
                validationErrorMessage = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGTO6Per";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Sets a 50% floor for 44ADA. Halves round to even: 25001 × 0.5 = 12500.5 becomes
            // 12500, so 12500 declared passes.
            if (Math.Round(Conversion.Val(this.txtGTO44ADA.Text) * 0.5d) > Conversion.Val(this.txt44ADA.Text))
            {
                validationErrorMessage = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txt44ADA";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Declared 8% income may not exceed the receipts it is computed from; equal amounts
            // pass.
            if (Conversion.Val(this.txtGTOother.Text) + Conversion.Val(this.txtGTOCash.Text) < Conversion.Val(this.txtGTO8Per.Text))
            {
                validationErrorMessage = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGTO8Per";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // The same ceiling applies to the 6% digital-receipt income.
            if (Conversion.Val(this.txtGTOaccount.Text) < Conversion.Val(this.txtGTO6Per.Text))
            {
                validationErrorMessage = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGTO6Per";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // 44AD receipts above 20000000 are recorded when cash exceeds 5% of them. For example,
            // 25000000 of receipts with 1300000 cash, over the 1250000 limit, is recorded.
            if (Conversion.Val(this.txtGTO44AD.Text) > 20000000d & Conversion.Val(this.txtGTOCash.Text) > Conversion.Val(this.txtGTO44AD.Text) * 0.05d)
            {
                validationErrorMessage = "If Gross Receipts u/s 44AD are more than Rs.2 Crore and cash receipts are more than" + " 5% of total receipts, it is mandatory to have a tax audit under 44AB. So," + " ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGTO44AD";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Same rule for 44ADA with a 5000000 receipts threshold. For example, 6000000 of
            // receipts with 310000 cash, over the 300000 limit, is recorded.
            if (Conversion.Val(this.txtGTO44ADA.Text) > 5000000d & Conversion.Val(this.txtGTO44ADACash.Text) > Conversion.Val(this.txtGTO44ADA.Text) * 0.05d)
            {
                validationErrorMessage = "If Gross Receipts u/s 44ADA are more than Rs.5000000 and cash receipts are more than" + " 5% of total receipts, it is mandatory to have a tax audit under 44AB. So," + " ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 5;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGTO44ADA";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Only outside the new regime, the gross total including 112A gains must equal salary
            // + business + house property + other sources + 112A gains exactly. A negative
            // house-property figure lowers the sum.
            if (!blnNewTaxRegime && Conversion.Val(this.txtGrossTotIncomeIncLTCG112A.Text) != Conversion.Val(this.txtSalIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtHouseIncome.Text) + Conversion.Val(this.txtOtherIncom.Text) + Conversion.Val(this.txtLTCG112A.Text))
            {
                validationErrorMessage = "Total of Business+ Salary+House Propery+Other Sources+LTCG 112A should be equal to Gross Salary";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtGrossTotIncomeIncLTCG112A";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // Check Tax Payments

            // TCS
            if (Conversion.Val(this.txtTCSPaid.Text) != Conversion.Val(this.txtTCSTotAmtClaimed.Text))
            {
                // Uses the same comparison as the Taxes Paid TCS check above, so a single mismatch
                // produces two entries with different wording.
                validationErrorMessage = "TCS Claimed should be equal to Schedule TCS.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 3;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtTDSPaid";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // For example, -250000 with "Self Occupied" records this entry as well as the earlier
            // general -200000 entry.
            if (Conversion.Val(this.txtHouseIncome.Text) < -200000d & Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0)
            {
                validationErrorMessage = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtHouseIncome";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // A blank property type is treated like self-occupied. Any positive rent or municipal
            // tax then records an entry.
            if ((Operators.CompareString(cboHPType.Text, "Self Occupied", false) == 0 | Operators.CompareString(cboHPType.Text, "", false) == 0) & (Conversion.Val(txtHPRent.Text) > 0d | Conversion.Val(txtHPMuncipal.Text) > 0d))
            {
                validationErrorMessage = "If Property is Self Occupied then Gross rent received/ receivable/ letable " + "value and Tax paid to local authorities should be Zero.";
                sprValidation_Sheet1.Cells[rowCount, 0].Tag = 1;
                sprValidation_Sheet1.Cells[rowCount, 1].Tag = "txtHouseIncome";

                WriteErrorFile(rowCount, validationErrorMessage);
                rowCount += 1;
            }

            // END CHECK DATA

            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                // The outcome comes from the non-empty rows of the validation sheet, not from
                // rowCount.
                NoValidationError = false;
            }

            // With intButton 0, the success message and ComputationDetails run only when there are
            // no findings. With findings, this method shows nothing more for that button.
            if (NoValidationError == true & intButton == 0)
            {
                _ = Interaction.MsgBox("Data Validation Successfully.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                ComputationDetails();
            }
            else if (NoValidationError == false & intButton == 1)
            {
                // With intButton 1 the file already exists at filePath, so the message says so
                // before tab index 10 is selected.
                _ = Interaction.MsgBox("Json File Generated in " + filePath + " but Error found During Validation.", Microsoft.VisualBasic.MsgBoxStyle.Critical);
                TabControl1.SelectTab(10);
            }
            else if (NoValidationError == true & intButton == 1)
            {
                // The caption includes TPITRMod1.strAY.
                _ = System.Windows.Forms.MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);

                // Validate Json
                var frmJsonValidation = new JsonValidationSW();
                // Passes "4" and the same filePath to a new JsonValidationSW instance, then
                // recomputes. The tax-payable test below reads txtTaxPayable after
                // ComputationDetails has run.
                frmJsonValidation.ITRSelection("4", filePath);
                ComputationDetails();
                // A positive tax payable switches the closing message to a critical reminder about
                // payment details.
                if (Conversion.Val(this.txtTaxPayable.Text) > 0d)
                {
                    _ = Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make" + " sure that you have given the payment details (SA Tax, Adv Tax details) or not." + "\r\n" + "Please confirm the Acknowledgement Generated by this file before submitting the return", Microsoft.VisualBasic.MsgBoxStyle.Critical);
                }
                else
                {
                    _ = Interaction.MsgBox("Json File Genarated is a Valid Json File." + "\r\n" + " It is recommended to verify your return & acknowledgement before uploading or submitting" + " the return.", Microsoft.VisualBasic.MsgBoxStyle.Information);
                }

                // When blnNonAck is false, the acknowledgement handler runs as the last step of a
                // successful generation.
                if (blnNonAck == false)
                {
                    // The handler is called directly, with null sender and null event arguments,
                    // in place of a user click.
                    PicNonEReturnAckno_Click(null, null);
                }
            }
        }
    }
}
