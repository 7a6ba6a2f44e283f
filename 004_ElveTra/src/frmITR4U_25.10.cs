/*
 * Checks the return data typed into this form, section by section, before or after a JSON return
 * file is produced. CheckJsonFileForValidation clears a two-column validation grid and then runs a
 * fixed sequence of checks over text boxes, combo boxes and spreadsheet grids. For each rule that
 * fails it stores an integer tag and a control or sheet name in the next grid row, then passes
 * that row index and a message to WriteErrorFile. A few later checks read totals gathered earlier
 * in the same pass, so the section order matters there. The grid's final count of non-empty rows
 * decides success, and intButton picks what happens next.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.IO;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;
using static ElveTra.TPITRMod1;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {
        /// <summary>
        /// intButton is a mode switch, and only the values 0 and 1 lead to any action after the
        /// checks. Every check runs whether or not earlier ones failed, so one call can report many
        /// problems at once. The order of sections matters only where a later rule reads a total
        /// that an earlier loop built.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            // strReason holds the message for the current finding. Each failing check overwrites
            // it and passes it straight to WriteErrorFile together with the row index.
            string strReason;
            // intValRow is the next free row of the validation grid. Each finding stores its two
            // tags at this row and then increments it, so at the end it equals the number of
            // findings recorded.
            int intValRow;
            // The value true here means "no errors so far". The individual checks never touch this
            // flag; only the final look at the validation grid can switch it to false.
            bool blnValErr = true;

            // Clears what a previous call left in the grid before it is resized, so stale findings
            // cannot carry over into the final NonEmptyRowCount test.
            sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, false);
            // The grid is fixed at 50 rows and 2 columns. Each finding stores its data as cell
            // Tags rather than visible text: an integer tag in column 0 and a control or sheet
            // name in column 1.
            sprValidation_Sheet1.RowCount = 50;
            sprValidation_Sheet1.ColumnCount = 2;
            intValRow = 0;

            // Reads the first row of the assessee table, so dtAssesseeInfo must hold at least one
            // row. Any value other than exactly "No" shows the warning, and that includes a blank
            // or DBNull field, whose ToString() is empty. The warning is only a message box: no
            // grid row is written, so it neither stops the checks nor counts as a failure at the
            // end.
            if ((dtAssesseeInfo.Rows[0]["AssDirector"].ToString() ?? "") != "No")
            {
                MessageBox.Show(@"ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.");
            }

            // --------------------------------------- 80C deduction--------------
            for (short Z = 0, loopTo = (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1); Z <= loopTo; Z++)
            {
                // Column 1 of every 80C detail row must be non-blank. When NonEmptyRowCount is 0
                // the upper bound becomes -1, so the loop body never runs and an empty grid raises
                // nothing.
                if ((spr80CDetails_Sheet1.Cells[(int)Z, 1].Text ?? "") == "")
                {
                    strReason = "Deduction-Please Enter Policy/Document Identification no in 80C Details.";
                    // Every finding in this method follows the same four steps: tag column 0 with
                    // an integer, tag column 1 with a control or sheet name, call WriteErrorFile
                    // with the row and message, then advance intValRow. If the increment is
                    // dropped, the next finding overwrites this row.
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80CDetails";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

            }

            // --------------------------------------- income details House propery--------------
            if (Conversion.Val(txtHpInterest.Text) > 0d & Conversion.Val(txttotHPInt.Text) == 0d)
            {
                // This fires when the house-property interest box is above zero but the total of
                // the interest schedule is zero. Conversion.Val reads blank text as 0, so an empty
                // total box counts as zero here.
                strReason = "Income Details(HP)-Please Fill Interest on Borrow Capital Detail.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            {
                // --------------------------------------- income details HRA Calculation--------------
                bool blnValidHRA;
                // blnValidHRA records whether any salary-allowance row claims an amount above zero
                // under a description that starts with "Sec 10(13A)". One such row is enough, and
                // later rows cannot reset it to false.
                blnValidHRA = false;
                if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
                {
                    for (short Z = 0, loopTo1 = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); Z <= loopTo1; Z++)
                    {
                        // The description is matched by prefix, so longer texts that begin with
                        // "Sec 10(13A)" also count. Column 2 holds the claimed amount, and a blank
                        // amount reads as 0 and does not count.
                        if (sprSalAllowance_Sheet1.Cells[Z, 0].Text.StartsWith("Sec 10(13A)") && Conversion.Val(sprSalAllowance_Sheet1.Cells[Z, 2].Text) > 0d)
                        {
                            blnValidHRA = true;
                        }
                    }
                }

                // Cross-checks the claim against cell [8,1] of the HRA calculation grid, in two
                // directions. A claim with a zero calculated figure gives the first message, and a
                // calculated figure with no claim gives the second. When both are present, or both
                // absent, nothing is reported. Example: an allowance row "Sec 10(13A) ..." of
                // 60,000 with cell [8,1] blank reports the first message.
                if ((blnValidHRA) && (Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) == 0d))
                {
                    strReason = "Income Details(HRA Calculation)-Please check claim HRA u/s 10(13A) in u/s 10 table";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
                else if ((!blnValidHRA) && (Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) > 0d))
                {
                    strReason = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // --------------------------------------- income details HP Loss Eligible--------------
            if (Conversion.Val(txtHouseIncome.Text) < -200000d)
            {
                // The limit is strict: a house-property income of exactly -200,000 passes, while
                // -200,001 is reported.
                strReason = "Income Details(HP)-House propery income should not be less than minimum value of -200000.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // --------------------------------------- 80DDB --------------
            int loopTo2 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            // i is not declared in this method, and these loops assign it. Each deduction row is
            // tested against all three section rules independently, so one row can raise more than
            // one finding.
            for (i = 0; i <= loopTo2; i++)
            {
                // An 80DDB row is reported only when three things hold: its section text is
                // exactly "80DDB", its column 1 amount is above zero, and its column 4 is blank.
                // The row number in the message is 1-based (i + 1).
                if ((sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80DDB" && (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0d) && (sprDeduction_Sheet1.Cells[i, 4].Text ?? "") == "")
                {
                    strReason = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // --------------------------------------- 80CCD  --------------------------
                if (((sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80CCD1B" | (sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80CCC" | (sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80CCDEmployeeOrSE" | (sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80CCD1B") && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0d && !Versioned.IsNumeric(sprDeduction_Sheet1.Cells[i, 3].Text) && sprDeduction_Sheet1.Cells[i, 3].Text.Length != 12)
                {
                    strReason = "Deduction Details-Please enter 12 digit PRAN No in other info at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // --------------------------------------- 80GG --------------
                if ((sprDeduction_Sheet1.Cells[i, 0].Text ?? "") == "80GG" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0d)
                {
                    // A non-numeric column 3 and a numeric value of the wrong length both give the
                    // same message. Example: "123456789012345" (15 digits) passes and "12345"
                    // fails on length. A blank cell fails too, because IsNumeric rejects empty
                    // text.
                    if (Versioned.IsNumeric(sprDeduction_Sheet1.Cells[i, 3].Text))
                    {
                        if (sprDeduction_Sheet1.Cells[i, 3].Text.Length != 15)
                        {
                            strReason = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
                            sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intValRow, strReason);
                            intValRow += 1;
                        }
                    }
                    else
                    {
                        strReason = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // --------------------------------------- HP Interest --------------
            if (Conversion.Val(txttotHPInt.Text) > 0d)
            {
                // This block runs only when the total HP interest box is above zero; with a zero
                // total the grid rows are not inspected at all. Each row of the interest grid must
                // then have the lender, bank name and account number filled in columns 0 to 2, and
                // a parseable loan date in column 3.
                int loopTo6 = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    if ((sprHPInterest_Sheet1.Cells[i, 0].Text ?? "") == "")
                    {
                        strReason = "Income Details(HP)-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // Each of the four column tests below is separate, so a completely empty row
                    // inside the counted range produces four findings that all carry the same row
                    // number.
                    if ((sprHPInterest_Sheet1.Cells[i, 1].Text ?? "") == "")
                    {
                        strReason = "Income Details(HP)-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprHPInterest_Sheet1.Cells[i, 2].Text ?? "") == "")
                    {
                        strReason = "Income Details(HP)-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // Information.IsDate accepts any text the current culture can parse as a date.
                    // Which typed formats pass therefore depends on the machine's regional
                    // settings.
                    if (!Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                    {
                        strReason = "Income Details(HP)-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // '80E
            if (Conversion.Val(txtTot80E.Text) > 0d)
            {
                // The 80E schedule follows the same four-column pattern as the HP interest grid
                // (lender, bank, account number, date). It is checked only when the schedule total
                // is above zero.
                int loopTo8 = sprInt80E_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo8; i++)
                {
                    if ((sprInt80E_Sheet1.Cells[i, 0].Text ?? "") == "")
                    {
                        strReason = "Schedule-80E-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80E_Sheet1.Cells[i, 1].Text ?? "") == "")
                    {
                        strReason = "Schedule-80E-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80E_Sheet1.Cells[i, 2].Text ?? "") == "")
                    {
                        strReason = "Schedule-80E-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The 80E date is judged by IsDate on the raw cell text, so the result depends
                    // on the culture, as in the HP interest grid.
                    if (!Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        strReason = "Schedule-80E-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // '80EE
            if (Conversion.Val(txtTot80EE.Text) > 0d)
            {
                // This 80EE schedule trims each cell before testing it. A cell holding only spaces
                // therefore counts as blank, and a date with spaces around it is judged on its
                // trimmed text.
                int loopTo10 = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo10; i++)
                {
                    if ((sprInt80EE_Sheet1.Cells[i, 0].Text.Trim() ?? "") == "")
                    {
                        strReason = "Schedule-80EE-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EE_Sheet1.Cells[i, 1].Text.Trim() ?? "") == "")
                    {
                        strReason = "Schedule-80EE-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EE_Sheet1.Cells[i, 2].Text.Trim() ?? "") == "")
                    {
                        strReason = "Schedule-80EE-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The date test runs on the trimmed text, unlike the sibling schedules. A
                    // value such as " 01/06/2024 " is judged as "01/06/2024".
                    if (!Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text.Trim()))
                    {
                        strReason = "Schedule-80EE-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // '80EEA
            if (Conversion.Val(txtTot80EEA.Text) > 0d)
            {
                // The 80EEA schedule uses the same four mandatory columns as 80E, gated on the
                // 80EEA total being above zero. Its cells are not trimmed, so a cell of spaces
                // counts as filled.
                int loopTo12 = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo12; i++)
                {
                    if ((sprInt80EEA_Sheet1.Cells[i, 0].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEA-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EEA_Sheet1.Cells[i, 1].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEA-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EEA_Sheet1.Cells[i, 2].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEA-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The loan date for 80EEA must be text that IsDate accepts.
                    if (!Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        strReason = "Schedule-80EEA-Please enter Date of Loan From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // 'u/s 80EEB
            if (Conversion.Val(txtTot80EEB.Text) > 0d)
            {
                // The 80EEB schedule uses the same four mandatory columns, gated on the 80EEB
                // total being above zero.
                int loopTo14 = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo14; i++)
                {
                    if ((sprInt80EEB_Sheet1.Cells[i, 0].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEB-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EEB_Sheet1.Cells[i, 1].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEB-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprInt80EEB_Sheet1.Cells[i, 2].Text ?? "") == "")
                    {
                        strReason = "Schedule-80EEB-Please enter Loan A/c No at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The loan date for 80EEB must be text that IsDate accepts.
                    if (!Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        strReason = "Schedule-80EEB-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // ---------------------------------------  Salary Income  --------------
            if ((cboEmployerCategory.Text ?? "") == "Not Applicable : NA" && (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)) > 0d)
            {
                // This fires when the employer category is the NA choice while the three salary
                // boxes add up to more than zero. A single non-zero box is enough: 0 + 0 + 12,000
                // is reported.
                strReason = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // ---------------------------------------  80GGC  --------------
            int loopTo16 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo16; i++)
            {
                // Each 80GGC row needs text in columns 0, 5 and 6. These tests check only that the
                // cells are non-blank; no date parsing and no length check happen here.
                if ((spr80GGC_Sheet1.Cells[i, 0].Text ?? "") == "")
                {
                    strReason = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GGC_Sheet1.Cells[i, 5].Text ?? "") == "")
                {
                    strReason = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GGC_Sheet1.Cells[i, 6].Text ?? "") == "")
                {
                    strReason = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // ---------------------------------------  80DD  --------------
            int loopTo17 = spr80DD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo17; i++)
            {
                // The 80DD rules are as follows. Nature (column 0), dependent type (column 2) and
                // disability type (column 5) are mandatory. PAN (column 3) is mandatory and must
                // be exactly 10 characters. Aadhaar (column 4) and acknowledgement (column 6) are
                // optional, but once entered they must be exactly 12 and 15 characters.
                // Strings.Len returns 0 for null text, so none of these length tests throws on an
                // empty cell.
                if ((spr80DD_Sheet1.Cells[i, 0].Text ?? "") == "")
                {
                    strReason = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80DD_Sheet1.Cells[i, 2].Text ?? "") == "")
                {
                    strReason = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // A blank PAN makes both sides of the | true but still yields one message, since
                // both sides lead into the same branch. A 9-character PAN fails only on length.
                if ((spr80DD_Sheet1.Cells[i, 3].Text ?? "") == "" | Strings.Len(spr80DD_Sheet1.Cells[i, 3].Text) != 10)
                {
                    strReason = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The & evaluates both operands, and an empty Aadhaar makes the left side false,
                // which suppresses the message. Example: "1234" is reported, while "" is not.
                if ((spr80DD_Sheet1.Cells[i, 4].Text ?? "") != "" & Strings.Len(spr80DD_Sheet1.Cells[i, 4].Text) != 12)
                {
                    strReason = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80DD_Sheet1.Cells[i, 5].Text ?? "") == "")
                {
                    strReason = "Schedule 80DD:Please enter the Type of disability at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The acknowledgement number is optional, like Aadhaar, but when entered it must
                // be exactly 15 characters; 14 or 16 characters are both reported.
                if ((spr80DD_Sheet1.Cells[i, 6].Text ?? "") != "" & Strings.Len(spr80DD_Sheet1.Cells[i, 6].Text) != 15)
                {
                    strReason = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // ---------------------------------------  80U  --------------
            int loopTo21 = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo21; i++)
            {
                // The 80U checks follow 80DD with fewer columns. Nature (column 0) and disability
                // type (column 2) are mandatory. The acknowledgement (column 3) is optional but
                // must be exactly 15 characters when present.
                if ((spr80U_Sheet1.Cells[i, 0].Text ?? "") == "")
                {
                    strReason = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80U";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80U_Sheet1.Cells[i, 2].Text ?? "") == "")
                {
                    strReason = "Schedule 80U:Please enter Type of disability at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80U";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80U_Sheet1.Cells[i, 3].Text ?? "") != "" & Strings.Len(spr80U_Sheet1.Cells[i, 3].Text) != 15)
                {
                    strReason = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80U";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // ---------------------------------------  80G--------------
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000d)
            {
                // The cash donation limit is strict: a total of exactly 2,000 passes, while 2,001
                // is reported.
                strReason = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80U";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // ---------------------------------------  New Tax Regime --------------
            if (!cboStatus.Text.StartsWith("Firm"))
            {
                // The whole regime block is skipped when the status text starts with "Firm" (the
                // prefix is case-sensitive). blnNewTaxRegime is a form-level flag that this method
                // only reads. The two checks after the blank tests compare that flag with the
                // combo box, so the return's answer and the computation must agree in both
                // directions.
                if ((cboNewTaxRegime.Text ?? "") == "")
                {
                    strReason = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboOutNewTax.Text ?? "") == "")
                {
                    strReason = "PERSONAL INFORMATION : Have you exercised the option u/s 115BAC(6) of Opting out of new tax regime? (default is 'No')?";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // "Yes" with the flag false reports one message, and "No" with the flag true
                // reports the other. Any other combo text, including blank, matches neither check
                // and is left to the blank test above.
                if ((cboNewTaxRegime.Text ?? "") == "Yes" & !blnNewTaxRegime)
                {
                    strReason = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboNewTaxRegime.Text ?? "") == "No" & blnNewTaxRegime)
                {
                    strReason = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // This uses Contains rather than equality, so any option text that includes "Yes"
                // triggers the Form 10-IEA requirement. A blank acknowledgement number (after
                // Trim) or a date field that IsDate rejects is enough to report it.
                if (cboOutNewTax.Text.Contains("Yes") && (Strings.Trim(txtForm10IEAAckNo.Text) == "" | !Information.IsDate(mskForm10IEADate.Text)))
                {
                    strReason = "PERSONAL INFORMATION : If opted old tax regime then please furnish date of filing and Acknowledgement number of form 10-IEA. ";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskForm10IEADate";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // Which of sub-questions A, B and C applies is chosen by the exact text of
                // cboOutNewTax: "Yes" selects cbo1, "No" selects cbo2, and "NA" selects cbo3. The
                // chosen sub-question must be answered, and the answer that calls for Form 10-IEA
                // details then requires the matching numbered acknowledgement and date fields.
                if ((cboOutNewTax.Text ?? "") == "Yes")
                {
                    if ((cbo1.Text ?? "") == "")
                    {
                        strReason = "PERSONAL INFORMATION : A) Select Do you wish to continue to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cbo1";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // For A the Form 10-IEA details are demanded when the answer is "No", whereas
                    // B and C demand them on "Yes".
                    if ((cbo1.Text ?? "") == "No" && (Strings.Trim(txtForm10IEAAckNo1.Text) == "" | !Information.IsDate(mskForm10IEADate1.Text)))
                    {
                        strReason = "PERSONAL INFORMATION : A) Do you wish to continue to opt out of New Tax Regime for current assessment year if No Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskForm10IEADate1";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }

                if ((cboOutNewTax.Text ?? "") == "No")
                {
                    if ((cbo2.Text ?? "") == "")
                    {
                        strReason = "PERSONAL INFORMATION : B) Select Do you wish to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cbo2";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // B uses the second set of Form 10-IEA fields. Either a blank trimmed
                    // acknowledgement number or a date IsDate rejects is reported.
                    if ((cbo2.Text ?? "") == "Yes" && (Strings.Trim(txtForm10IEAAckNo2.Text) == "" | !Information.IsDate(mskForm10IEADate2.Text)))
                    {
                        strReason = "PERSONAL INFORMATION : B) Do you wish to opt out of New Tax Regime for current assessment year if Yes Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskForm10IEADate2";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }

                if ((cboOutNewTax.Text ?? "") == "NA")
                {
                    if ((cbo3.Text ?? "") == "")
                    {
                        strReason = "PERSONAL INFORMATION : C)Select Do you wish to opt out of New Tax Regime for current assessment year";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cbo3";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // C uses the third set of Form 10-IEA fields, under the same either-or test as
                    // A and B.
                    if ((cbo3.Text ?? "") == "Yes" && (Strings.Trim(txtForm10IEAAckNo3.Text) == "" | !Information.IsDate(mskForm10IEADate3.Text)))
                    {
                        strReason = "PERSONAL INFORMATION : C) Do you wish to opt out of New Tax Regime for current assessment year if Yes Fill Form 10IEA details ";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskForm10IEADate3";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // ---------------------------------------  Business Income --------------
            if (Conversion.Val(txtBusinessIncome.Text) == 0d)
            {
                // Zero business income is reported, and a blank box counts as 0. This is the only
                // check that also paints its grid row red; the colour is set on the row before
                // WriteErrorFile is called.
                strReason = "Income and Deduction  -- You are Showing Business Income Zero in this return.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtBusinessIncome";
                sprValidation_Sheet1.Rows[intValRow].BackColor = Color.Red;
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // ---------------------------------------  Verification Capacity --------------
            if ((cboCapacity.Text ?? "") == "" | !cboCapacity.Text.Contains("-"))
            {
                // The capacity must be non-blank and must contain a hyphen, as in "K-Karta". A
                // blank value fails both sides of the | but still gives one message.
                strReason = "Verfication: Please select Capacity in Verification.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboCapacity";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // For an HUF status the capacity must be exactly "K-Karta". For every other status
            // this check stays silent.
            if ((cboCapacity.Text ?? "") != "K-Karta" & (cboStatus.Text ?? "") == "HUF")
            {
                strReason = "Verfication: Please select Capacity as 'K-Karta' in Verification.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboCapacity";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // ' ---------------------------------------  Personal Information --------------
            if ((txtFirstName.Text.Length > 25))
            {
                // First and middle names are optional but capped at 25 characters, and the surname
                // is mandatory and capped at 75. A 26-character first name is reported, while a
                // 25-character one passes.
                strReason = "PartA Personal Information -  First name upto 25 character only.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtLastName";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtMiddleName.Text.Length > 25))
            {
                strReason = "PartA Personal Information -  Middle name upto 25 character only.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtLastName";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtLastName.Text ?? "") == "" | txtLastName.Text.Length > 75)
            {
                strReason = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtLastName";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // string.Empty ?? "" is just the empty string, so this is a plain blank test; the PAN
            // format is not checked here.
            if ((txtPAN.Text ?? "") == (string.Empty ?? ""))
            {
                strReason = "PartA Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtPAN";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtAddress1.Text ?? "") == "" | txtAddress1.Text.Length > 50)
            {
                strReason = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtAddress4.Text ?? "") == "" | txtAddress4.Text.Length > 50)
            {
                strReason = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtCity.Text ?? "") == "" | txtCity.Text.Length > 50)
            {
                strReason = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtCity";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // Shared.IsValidText decides which characters are acceptable. The non-blank guard
            // means an empty optional line is never passed to it.
            if ((txtAddress1.Text ?? "") != "" && !Shared.IsValidText(txtAddress1.Text))
            {
                strReason = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtAddress2.Text ?? "") != "" && !Shared.IsValidText(txtAddress2.Text))
            {
                strReason = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress2";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtAddress3.Text ?? "") != "" && !Shared.IsValidText(txtAddress3.Text))
            {
                strReason = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress3";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtAddress4.Text ?? "") != "" && !Shared.IsValidText(txtAddress4.Text))
            {
                strReason = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // State, country, PIN and mobile number are tested only for blankness here; no format
            // check is made on them.
            if ((cboState.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboState";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((cboCountry.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  Country should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboCountry";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtPIN.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtPIN";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtMobileNo1.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtMobileNo1";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // A blank email gives this message alone, because the format test below runs only on
            // non-blank text.
            if ((txtEmail.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtEmail";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtEmail.Text ?? "") != "")
            {
                // A valid address resets the text box colour to white, which is the only change
                // this method makes to an input control. An invalid address is reported and its
                // colour is left as it was.
                if (!TPITRMod1.IsValidEmail(txtEmail.Text))
                {
                    strReason = "Part-A General  --Please Enter a valid Email Address 1";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtEmail";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
                else
                {
                    txtEmail.BackColor = Color.White;
                }
            }

            // The second email is optional: blank text skips both the format check and the colour
            // reset.
            if ((txtEmailAddressSec.Text ?? "") != "")
            {
                if (!TPITRMod1.IsValidEmail(txtEmailAddressSec.Text))
                {
                    strReason = "Part-A General  --Please Enter a valid Email Address 2";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtEmailAddressSec";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
                else
                {
                    txtEmailAddressSec.BackColor = Color.White;
                }
            }

            // This is only an upper bound: an empty acknowledgement number passes here. It becomes
            // required only for a revised return, further down.
            if (Strings.Len(txtAcknowNo.Text) > 15)
            {
                strReason = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character";
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAcknowNo";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // UCase makes the country test case-insensitive, so "India" and "INDIA" both skip the
            // zip rule. Any other country text, including blank, requires a zip of exactly 8
            // characters, so a 6-character zip with country "Nepal" is reported. A blank country
            // also raises the blank-country message above, which gives two findings.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & Strings.Len(txtZipCode.Text) != 8)
            {
                strReason = "Part A Personal Information  --  Enter 8 digit zip code .";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtZipCode";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // The date of birth must be text that IsDate accepts, so an unfilled or partly filled
            // masked field is reported.
            if (!Information.IsDate(mskDOB.Text))
            {
                strReason = "PartA Personal Information  --  Date of Birth should not be valid date";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskDOB";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // The representative's name, address and capacity are required only when the
            // representative flag reads exactly "Yes". The PAN is optional but, if typed, must
            // pass TPITRMod1.ValidatePAN.
            if ((cboAsseseeRepFlg.Text ?? "") == "Yes")
            {
                if ((txtReprName.Text ?? "") == "")
                {
                    strReason = "FILING STATUS : Name of representative should not be blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtReprName";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((txtReprAddress.Text ?? "") == "")
                {
                    strReason = "FILING STATUS : Address of representative should not be blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtReprAddress";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboRepCapacity.Text ?? "") == "")
                {
                    strReason = "FILING STATUS : Capacity of representative should not be blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtReprAddress";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The & evaluates ValidatePAN even for blank text. The blank test on the right
                // then keeps an empty PAN from being reported.
                if (!TPITRMod1.ValidatePAN(mskReprPAN.Text) & (mskReprPAN.Text ?? "") != "")
                {
                    strReason = "FILING STATUS : Please Check the PAN of Representative";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "mskReprPAN";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            if ((cboEmployerCategory.Text ?? "") == string.Empty)
            {
                strReason = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // Professional tax (txtSal16iiiDed) above zero together with employer category NA is
            // reported. The same box is also capped at 5,000 in the salary section later.
            if ((cboEmployerCategory.Text ?? "") == "Not Applicable : NA" & Conversion.Val(txtSal16iiiDed.Text) > 0d)
            {
                strReason = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // The seventh-proviso question must be answered with some value; any non-blank text
            // passes.
            if ((cboSevenProvo.Text ?? "") == "")
            {
                strReason = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboSevenProvo";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // All four checks in this block run only when cboElectric reads "Yes", so with any
            // other answer the deposit and travel answers are not examined. Each "Yes" answer
            // requires its amount to reach a threshold: 10,000,000 for deposits, 200,000 for
            // foreign travel and 100,000 for electricity. The tests are strictly less-than.
            // Example: a deposit answer of Yes with 9,500,000 is reported, while 10,000,000
            // passes.
            if ((cboElectric.Text ?? "") == "Yes")
            {
                if ((cboDiposited1Crore.Text ?? "") == "" | (cboTravelExpenses.Text ?? "") == "" | (cboElectric.Text ?? "") == "")
                {
                    strReason = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboElectric";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboDiposited1Crore.Text ?? "") == "Yes" & Conversion.Val(txtDiposited1Crore.Text) < 10000000d)
                {
                    strReason = "General Info - deposited amount exceeding Rs. 1 crore.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboElectric";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboTravelExpenses.Text ?? "") == "Yes" & Conversion.Val(txtTravelExpenses.Text) < 200000d)
                {
                    strReason = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((cboElectric.Text ?? "") == "Yes" & Conversion.Val(txtElectric.Text) < 100000d)
                {
                    strReason = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtElectric";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }
            if ((cboStatus.Text ?? "") == string.Empty)
            {
                strReason = "PartA Personal Information  --  Status should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboStatus";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // A return whose code text is exactly "17-Revised Return-139(5)" needs two details of
            // the original return. Its acknowledgement number must be non-blank after trimming,
            // and its date must be text IsDate accepts.
            if ((cboReturnCode.Text ?? "") == "17-Revised Return-139(5)")
            {
                if (Strings.Trim(txtAcknowNo.Text) == "")
                {
                    strReason = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (!Information.IsDate(txtRetDate.Text))
                {
                    strReason = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtRetDate";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // The return code and return type must each be non-blank. The revised-return test
            // above already read the code text, so the order between these checks does not matter.
            if ((cboReturnCode.Text ?? "") == string.Empty)
            {
                strReason = "PartA Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((cboReturnType.Text ?? "") == string.Empty)
            {
                strReason = "PartA Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((cboReturnType.Text ?? "") == "Original" & (cboReturnCode.Text ?? "") == "17-Revised 139(5)")
            {
                strReason = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // * ---------------------------------------  Scedule BP --------------
            for (short Z = 0, loopTo28 = (short)(spr44AE_Sheet1.NonEmptyRowCount - 1); Z <= loopTo28; Z++)
            {
                // Each goods-vehicle row needs a registration number of 1 to 10 characters in
                // column 0. A blank number fails both sides of the | but gives a single message.
                if ((spr44AE_Sheet1.Cells[(int)Z, 0].Text ?? "") == "" | spr44AE_Sheet1.Cells[(int)Z, 0].Text.Length > 10)
                {
                    strReason = "Schedule BP : Enter Vehicle Registration No. upto 10 Character.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The vehicle type in column 1 must be chosen; only blankness is tested.
                if ((spr44AE_Sheet1.Cells[(int)Z, 1].Text ?? "") == "")
                {
                    strReason = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // Column 4 is compared with column 2 × column 3 × 1,000, but only for rows whose
                // column 2 exceeds 12; rows at or below 12 are not tested. Example: column 2 = 15
                // and column 3 = 10 give 150,000, so 120,000 in column 4 is reported and 150,000
                // passes.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[(int)Z, 2].Value)) > 12d & Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[(int)Z, 4].Value)) < Conversion.Val(Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[(int)Z, 2].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[(int)Z, 3].Value)) * 1000.0d))
                {
                    strReason = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // This compares NonEmptyRowCount − 1 with 10. The message therefore appears from 12
            // counted rows upward: 11 rows give 10, which is not greater than 10.
            if (spr44AE_Sheet1.NonEmptyRowCount - 1 > 10)
            {
                strReason = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr44AE";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  Scedule OS --------------
            double TmpTot = 0d;
            // TmpTotSaving and TmpTotAll are filled by the other-sources loop below and read later
            // by the 80TTA and 80TTB rules, so that loop must stay before the Chapter VI-A loop.
            // iCnt3 counts 80TTA and 80TTB rows during that later loop.
            double TmpTot2 = 0d;
            double TmpTotSaving, TmpTotAll;
            TmpTotAll = 0d;
            TmpTotSaving = 0d;
            short iCnt3 = 0;
            for (short iCnt = 0, loopTo29 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1); iCnt <= loopTo29; iCnt++)
            {
                // Savings interest adds to both totals, and deposit interest adds only to
                // TmpTotAll. Example: savings 12,000 and deposit 30,000 give TmpTotSaving 12,000
                // and TmpTotAll 42,000. These two row types are matched on their displayed text.
                if ((sprOS_Sheet1.Cells[iCnt, 0].Text ?? "") == "Interest from Saving Account")
                {
                    TmpTotSaving += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[iCnt, 2].Value));
                    TmpTotAll += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[iCnt, 2].Value));
                }
                else if ((sprOS_Sheet1.Cells[iCnt, 0].Text ?? "") == "Interest from Deposit(Bank/Post Office/Cooperative Society)")
                {
                    TmpTotAll += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[iCnt, 2].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[iCnt, 0].Value, "DIV", false) && (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[iCnt, 2].Value)))
                {
                    // Dividend rows are matched on the cell Value "DIV" rather than on the
                    // displayed text. The five quarterly cells of row 0 in the accrual grid must
                    // add up exactly to the row's amount; for example, 10,000 needs quarters such
                    // as 2,000 + 3,000 + 0 + 5,000 + 0. With several dividend rows, each is
                    // compared with the same row 0 total.
                    strReason = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprOS";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // ---------------------------------------  ChapVIA --------------
            for (int n = 0, loopTo30 = sprDeduction_Sheet1.NonEmptyRowCount - 1; n <= loopTo30; n++)
            {
                if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "")
                {
                    // A deduction row with no section code is reported with its 1-based number.
                    // The section-specific rules that follow in this loop read the amount in
                    // column 2.
                    strReason = "Chapter VIA Deduction : Select Section code in row no. " + Conversions.ToString(n + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80D")
                {
                    // For 80D, the column 2 amount may not exceed the eligible figure from the 80D
                    // schedule; an equal or lower amount passes. A blank eligible box reads as 0,
                    // so any positive 80D amount is then reported.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strReason = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > 0d && (cboSeniorCitizenFlag.Text ?? "") == "" | (cboParentsSeniorCitizenFlag.Text ?? "") == "")
                    {
                        strReason = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "cboParentsSeniorCitizenFlag";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }

                if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80G")
                {
                    // The late-bound cell Value is compared with the eligible 80G total, and any
                    // difference, above or below, is reported. The 80D rule, by contrast, only
                    // rejects an excess.
                    if (Operators.ConditionalCompareObjectNotEqual(sprDeduction_Sheet1.Cells[n, 2].Value, Conversion.Val(txtTotEligibleDonat80G.Text), false))
                    {
                        strReason = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
                else if ((cboReturnCode.Text ?? "") == "12-After due date-139(4)")
                {
                    // The rest of this if/else chain gives each row one branch, tried in order.
                    // For a return coded "12-After due date-139(4)", every row that is not 80G
                    // stops at this branch, so the 80TTA, 80TTB and 80CCD rules and the iCnt3
                    // count below are not applied to it. BeforeDueDateSction receives the section
                    // code text, and a true result reports the row.
                    if (BeforeDueDateSction(sprDeduction_Sheet1.Cells[n, 0].Text))
                    {
                        strReason = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date.";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > 0d & TmpTotSaving == 0d)
                {
                    // This branch is reached only when the return code is not the after-due-date
                    // one. An 80TTA claim above zero with no savings interest at all is reported;
                    // the claimed amount is not compared with the interest here.
                    strReason = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > TmpTotAll)
                {
                    // An 80TTB claim may not exceed all interest gathered above, savings plus
                    // deposit. Example: with TmpTotAll at 40,000, a claim of 50,000 is reported
                    // and 40,000 passes.
                    strReason = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80CCDEmployeeOrSE" & Conversion.Val(txtSal.Text) * 0.1d + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)))
                {
                    // A row is reported only if the claim exceeds both 10% of gross salary plus 10
                    // and 10% of net salary plus 10. Example: gross 500,000 gives a limit of
                    // 50,010, and net 450,000 gives 45,010. A claim of 52,000 is reported; 48,000
                    // is not, because it stays under the gross-salary limit.
                    if (Conversion.Val(txtSalNet.Text) * 0.1d + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)))
                    {
                        strReason = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80CCDEmployer")
                {
                    // The employer-contribution limit depends on the regime flag and the employer
                    // category. In the old regime it is 14% of net salary for State or Central
                    // Government employers and 10% for others; in the new regime it is 14% for
                    // everyone, each plus 10. Example: a net salary of 600,000 allows 84,010 at
                    // 14% and 60,010 at 10%.
                    if (!blnNewTaxRegime)
                    {
                        // Category matching is by exact combo text, so only the two listed
                        // government entries get the 14% limit in the old regime.
                        if ((cboEmployerCategory.Text ?? "") == "State Government : SGOV" || (cboEmployerCategory.Text ?? "") == "Central Government : CGOV")
                        {
                            if (Conversion.Val(txtSalNet.Text) * 0.14d + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)))
                            {
                                strReason = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                                WriteErrorFile(intValRow, strReason);
                                intValRow += 1;
                            }
                        }
                        else
                        {
                            if (Conversion.Val(txtSalNet.Text) * 0.1d + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)))
                            {
                                strReason = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                                WriteErrorFile(intValRow, strReason);
                                intValRow += 1;
                            }
                        }
                    }
                    else if (Conversion.Val(txtSalNet.Text) * 0.14d + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)))

                    {
                        strReason = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > 0d)
                {
                    // These two branches count the 80TTA and 80TTB rows with a positive amount
                    // that reach them. 80TTA rows arrive here only when savings interest exists,
                    // since the earlier branch took the rest; 80TTB rows arrive only when within
                    // TmpTotAll. The count is per row, so two 80TTA rows also reach 2.
                    iCnt3 = (short)(iCnt3 + 1);
                }
                else if ((sprDeduction_Sheet1.Cells[n, 0].Text ?? "") == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value)) > 0d)
                {
                    iCnt3 = (short)(iCnt3 + 1);
                }

                TmpTot += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 1].Value));
                TmpTot2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[n, 2].Value));
            }

            if (iCnt3 >= 2)
            {
                // One combined finding is written after the loop whenever two or more rows were
                // counted. Example: one 80TTA row of 10,000 with savings interest present, plus
                // one 80TTB row of 30,000 within the interest total.
                strReason = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident).";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  TaxPaid --------------
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                // An empty bank grid gives a single finding and skips all the per-row checks.
                strReason = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }
            else
            {
                for (short Z = 0, loopTo31 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); Z <= loopTo31; Z++)
                {
                    // Strings.Mid is 1-based, so this reads the fifth character of the IFSC, which
                    // under the IFSC format is always 0. A blank cell yields an empty string,
                    // which also fails, so a blank IFSC is reported both here and by the blank
                    // check below. Example: "ABCD0123456" passes, while "ABCD1123456" is reported.
                    if (Strings.Mid(sprSchBA_Sheet1.Cells[Z, 0].Text, 5, 1) != "0")
                    {
                        strReason = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprSchBA_Sheet1.Cells[Z, 0].Text ?? "") == "")
                    {
                        strReason = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprSchBA_Sheet1.Cells[Z, 1].Text ?? "") == "")
                    {
                        strReason = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The account number must be non-empty and must pass IsNumeric, so text
                    // containing letters is rejected.
                    if ((sprSchBA_Sheet1.Cells[Z, 2].Text ?? "") == "" | !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[Z, 2].Text))
                    {
                        strReason = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprSchBA_Sheet1.Cells[Z, 3].Text ?? "") == "")
                    {
                        // The account type in column 3 must be chosen; only blankness is tested.
                        strReason = "Please Provide Select Type of account in Bank Detail Row No. " + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }

            // '---------------------------------------  Others --------------
            double TmpTot22 = 0d;
            // TmpTot22 adds up the column 2 amounts of other-sources rows whose Value is "NOT89A".
            // It is filled only when the relief box is above zero; otherwise it stays 0 and the
            // quarterly check below is skipped.
            if (Conversion.Val(txtIncreliefus89AOS.Text) > 0d)
            {
                int loopTo32 = sprOS_Sheet1.NonEmptyRowCount;
                for (i = 0; i <= loopTo32; i++)
                {
                    if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                    {
                        TmpTot22 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
                    }
                }

                // The relief may not exceed that income; for example, 100,000 of such income
                // allows relief of up to 100,000.
                if (TmpTot22 < Conversion.Val(txtIncreliefus89AOS.Text))
                {
                    strReason = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtIncreliefus89AOS";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // The five quarterly cells of row 1 in the accrual grid must equal the income left
            // after relief. Example: 100,000 of income and 20,000 of relief require the quarters
            // to total 80,000.
            if (TmpTot22 > 0d && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)) != TmpTot22 - Conversion.Val(txtIncreliefus89AOS.Text))
            {
                strReason = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprOS";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // 'Relief u/s 89A
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                // For salary, relief larger than the notified-country income is reported. Two
                // blank boxes both read as 0 and pass.
                strReason = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            for (short Z = 0, loopTo33 = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); Z <= loopTo33; Z++)
            {
                // Every salary-allowance row needs a description chosen in column 0.
                if ((sprSalAllowance_Sheet1.Cells[Z, 0].Text ?? "") == "")
                {
                    strReason = "Salary Detail: Select item from list in salary allowances in row no. " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // The standard-deduction cap depends on blnNewTaxRegime: 75,000 when the flag is set,
            // 50,000 otherwise. For example, 60,000 passes in the new regime but is reported in
            // the old one.
            if (blnNewTaxRegime)
            {
                if (Conversion.Val(txtSal16iaDed.Text) > 75000.0d)
                {
                    strReason = "Salary Detail:New tax regime Standard deduction upto 75 thousand only.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtSal16iaDed";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }
            else if (Conversion.Val(txtSal16iaDed.Text) > 50000.0d)
            {
                strReason = "Salary Detail: Old tax regime Standard deduction upto 50 thousand only.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // Entertainment allowance and professional tax are each capped at 5,000, and exactly
            // 5,000 passes.
            if (Conversion.Val(txtSal16iiDed.Text) > 5000.0d)
            {
                strReason = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (Conversion.Val(txtSal16iiiDed.Text) > 5000.0d)
            {
                strReason = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // A family pension deduction with any status other than exactly "Individual" is
            // reported.
            if (Conversion.Val(txtDed57iia.Text) > 0d & (cboStatus.Text ?? "") != "Individual")
            {
                strReason = "Other Sources Detail: Family pension allowed in case of Individual.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtDed57iia";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  Other Exempt Income Detail --------------
            {
                var loopTo34 = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
                for (short Z = 0; Z <= loopTo34; Z++)
                {
                    // Each exempt-income row needs a nature of income in column 0.
                    if ((sprExemptIncome_Sheet1.Cells[Z, 0].Text ?? "") == "")
                    {
                        strReason = "Other Exemption  --  Select Nature of Income in Row No." + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprExemptIncome";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // The object-level And evaluates both comparisons. A row is reported only when
                    // its Value is "AGRI" and its column 2 amount exceeds 5,001, so 5,001 passes
                    // and 5,001.50 is reported.
                    if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[Z, 0].Value, "AGRI", false), Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[Z, 2].Value)) > 5001.0d)))
                    {
                        strReason = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprExemptIncome";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    // Choosing "Any Other" as the nature requires a description in column 1.
                    if ((sprExemptIncome_Sheet1.Cells[Z, 0].Text ?? "") == "Any Other" & (sprExemptIncome_Sheet1.Cells[Z, 1].Text ?? "") == "")
                    {
                        strReason = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" + Conversions.ToString(Z + 1);
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprExemptIncome";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }
            }


            // '---------------------------------------  I/Taxes Paid  --------------
            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                // Each total in Taxes Paid must equal its parts exactly. The advance-tax total
                // equals advance tax plus self-assessment tax. The TDS total equals TDS on salary
                // plus other TDS claimed plus 26QC TDS. The TCS total equals TCS claimed. Example:
                // advance tax of 30,000 and SA tax of 5,000 need a total of 35,000.
                strReason = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strReason = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                strReason = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtTCSPaid";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtFullName.Text ?? "") == string.Empty)
            {
                // The verification name, father's name, place and PAN must all be non-blank. The
                // verification PAN is also compared with each donee PAN further down.
                strReason = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtFullName";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtFatherName.Text ?? "") == string.Empty)
            {
                strReason = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtFatherName";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtFormPlace.Text ?? "") == string.Empty)
            {
                strReason = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtFormPlace";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if ((txtVerificationPAN.Text ?? "") == string.Empty)
            {
                strReason = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  Other income GST Detail --------------
            for (short Z = 0, loopTo35 = (short)(sprGST_Sheet1.NonEmptyRowCount - 1); Z <= loopTo35; Z++)
            {
                // Each GST row needs a non-zero turnover in column 1; a negative turnover passes
                // this test.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprGST_Sheet1.Cells[Z, 1].Value)) == 0d)
                {
                    strReason = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprGST";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The GST number in column 0 needs at least 10 characters; only the length is
                // checked, not the format.
                if (Strings.Len(sprGST_Sheet1.Cells[Z, 0].Text) < 10)
                {
                    strReason = "GST Details - Enter valid GST no in row No. " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprGST";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  Nature of Business --------------
            bool blnNBusiness044AD = false;
            bool blnNBusiness044ADA = false;
            bool blnNBusiness044AE = false;
            var loopTo36 = (short)(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1);
            for (short Z = 0; Z <= loopTo36; Z++)
            {
                // A code of two characters or fewer counts as not selected.
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[Z, 0].Text) <= 2)
                {
                    strReason = "Select Nature of Business Code in row No. " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprNatureOfBusiness_Sheet1.Cells[Z, 1].Text ?? "") == "")
                {
                    strReason = "Name of Business in row no " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprNatureOfBusiness_Sheet1.Cells[Z, 3].Text ?? "") == "")
                {
                    strReason = "Nature of Business Code is select section code in row no " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The description in column 2 is optional, but it is capped at 75 characters.
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[Z, 2].Text) > 75)
                {
                    strReason = "Enter Description upto 75 Character in Nature of Business row no " + Conversions.ToString(Z + 1);
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // Each row sets at most one flag, and matching is exact, so "44AD" does not set
                // the 44ADA flag.
                if ((sprNatureOfBusiness_Sheet1.Cells[Z, 3].Text ?? "") == "44AD")
                {
                    blnNBusiness044AD = true;
                }
                else if ((sprNatureOfBusiness_Sheet1.Cells[Z, 3].Text ?? "") == "44ADA")
                {
                    blnNBusiness044ADA = true;
                }
                else if ((sprNatureOfBusiness_Sheet1.Cells[Z, 3].Text ?? "") == "44AE")
                {
                    blnNBusiness044AE = true;
                }
            }

            // Each presumptive income source in the return needs a nature-of-business row with its
            // section. A 44AD total above zero needs "44AD", 44ADA receipts above zero need
            // "44ADA", and any 44AE vehicle row needs "44AE".
            if (Conversion.Val(txtTotal44AD.Text) > 0d & !blnNBusiness044AD)
            {
                strReason = "Business Income 44AD is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (Conversion.Val(txtGTO44ADA.Text) > 0d & !blnNBusiness044ADA)
            {
                strReason = "Business Income 44ADA is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (spr44AE_Sheet1.NonEmptyRowCount > 0 & !blnNBusiness044AE)
            {
                strReason = "Business Income 44AE is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  Tax Payment --------------
            var loopTo37 = (short)(sprTaxPayment_Sheet1.NonEmptyRowCount - 1);
            for (short Z = 0; Z <= loopTo37; Z++)
            {
                // The BSR code must be at least 7 characters after trimming. A blank code fails
                // both tests but gives one message.
                if ((sprTaxPayment_Sheet1.Cells[Z, 1].Text ?? "") == "" | Strings.Len(Strings.Trim(sprTaxPayment_Sheet1.Cells[Z, 1].Text)) < 7)
                {
                    strReason = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + Conversions.ToString(Z + 1) + " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The deposit date must be text IsDate accepts; otherwise the date-range tests
                // below are skipped for that row.
                if (!Information.IsDate(sprTaxPayment_Sheet1.Cells[Z, 2].Text))
                {
                    strReason = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(Z + 1) + " of Schedule IT. If not applicable leave the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // The date comparisons run only on text that IsDate accepted, so
                // Conversions.ToDate never sees unparseable text. Advance tax must be on or before
                // 31/03/2025, and self-assessment tax on or after it. A payment dated exactly
                // 31/03/2025 passes both tests, because Compare returns 0.
                if (Information.IsDate(sprTaxPayment_Sheet1.Cells[Z, 2].Text))
                {
                    if ((sprTaxPayment_Sheet1.Cells[Z, 0].Text ?? "") == "Advance Tax" & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[Z, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) > 0)
                    {
                        strReason = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(Z + 1) + " of Schedule IT.Adv Tax date of deposit should be between 01/04/2024 and 31/03/2025.";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }

                    if ((sprTaxPayment_Sheet1.Cells[Z, 0].Text ?? "") == "SA Tax" & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[Z, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) < 0)
                    {
                        strReason = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(Z + 1) + " of Schedule IT. SA Tax date of deposit should be after 31/03/2025 for A.Y 2025-26";
                        sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                        sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(intValRow, strReason);
                        intValRow += 1;
                    }
                }

                // The challan serial number must be 1 to 5 characters long.
                if ((sprTaxPayment_Sheet1.Cells[Z, 3].Text ?? "") == "" | sprTaxPayment_Sheet1.Cells[Z, 3].Text.Length > 5)
                {
                    strReason = "Tax Payments-Row(" + Conversions.ToString(Z + 1) + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  TDS on Salary --------------
            int loopTo38 = sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1;
            int j;
            for (j = 0; j <= loopTo38; j++)
            {
                // Each TDS-on-salary row needs the employer's TAN and name.
                if ((sprTDSOnSalary_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  --  TAN of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprTDSOnSalary_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  --  Name of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  TDS OthaThanSalary --------------
            TmpTot = 0d;
            TmpTot2 = 0d;
            int loopTo39 = sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo39; j++)
            {
                if ((sprTDSOnOthThanSal_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "TDS Other than Salary-Row(" + Conversions.ToString(j + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // A positive amount in column 2 with column 1 zero or blank means the financial
                // year is missing.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[j, 2].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[j, 1].Value)) == 0d)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // For TDS other than salary, the income head (column 6) and section code (column
                // 8) are required on each row, and a negative gross amount in column 5 is
                // reported.
                if ((sprTDSOnOthThanSal_Sheet1.Cells[j, 6].Text ?? "") == "")
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  select Income head.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprTDSOnOthThanSal_Sheet1.Cells[j, 8].Text ?? "") == "")
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  select Section code.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[j, 5].Value)) < 0d)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  Gross Amount Negative not alllowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  TDS from Exempt Income --------------
            TmpTot = 0d;
            TmpTot2 = 0d;
            int n1;
            n1 = sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1;
            // Sums the column 5 gross amounts by head text: exempt-income rows go into TmpTot and
            // house-property rows into TmpTot2. Both variables were reset just above.
            for (j = 0; j <= n1; j++)
            {
                if ((sprTDSOnOthThanSal_Sheet1.Cells[j, 6].Text ?? "") == "from Exempt Income")
                {
                    TmpTot += Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[j, 5].Value));
                }

                if ((sprTDSOnOthThanSal_Sheet1.Cells[j, 6].Text ?? "") == "from House Property")
                {
                    TmpTot2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[j, 5].Value));
                }
            }

            // Example: TDS rows on exempt income with a gross of 60,000, against 50,000 of exempt
            // income, are reported.
            if (TmpTot > Conversion.Val(txtExemptOth.Text))
            {
                strReason = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // House-property TDS gross from this grid may not exceed the gross rent; a blank rent
            // box reads as 0, so any such row is then reported.
            if (TmpTot2 > Conversion.Val(txtHPRent.Text))
            {
                strReason = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDSOnOthThanSal";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            // '---------------------------------------  TDS 26QC from House Propery  --------------
            TmpTot = 0d;
            int intRows;
            intRows = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
            // The 26QC grid follows the same rules as the other-TDS grid, with columns shifted one
            // place right: year 2, TDS 3, gross 6, head 7, section 9.
            for (j = 0; j <= intRows; j++)
            {
                if ((sprTDS26QC_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "TDS Other than Salary-Row(" + Conversions.ToString(j + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[j, 3].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[j, 2].Value)) == 0d)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprTDS26QC_Sheet1.Cells[j, 7].Text ?? "") == "")
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  select Income head.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[j, 6].Value)) < 0d)
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  ross Amount Negative not allowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // House-property rows here are matched on the head cell's Value "HP", not on its
                // displayed text as in the other-TDS grid.
                if (Operators.ConditionalCompareObjectEqual(sprTDS26QC_Sheet1.Cells[j, 7].Value, "HP", false))
                {
                    TmpTot += Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[j, 6].Value));
                }

                if ((sprTDS26QC_Sheet1.Cells[j, 9].Text ?? "") == "")
                {
                    strReason = "TDS-Row(" + Conversions.ToString(j + 1) + ")  select Section code.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // The 26QC house-property total is compared with gross rent on its own; it is not
            // added to the other-TDS house-property total checked above.
            if (TmpTot > Conversion.Val(txtHPRent.Text))
            {
                strReason = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTDS26QC";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }
            // '---------------------------------------  TCS --------------

            intRows = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= intRows; j++)
            {
                // Each TCS row needs the collector's TAN and name.
                if ((sprTCS_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "TCS - Row(" + Conversions.ToString(j + 1) + ")  --  TAN of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((sprTCS_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "TCS - Row(" + Conversions.ToString(j + 1) + ")  --  Name of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }
            // '---------------------------------------  80GA --------------
            intRows = spr80GA_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= intRows; j++)
            {
                // The cash amount in column 7 is compared with 2000 as a late-bound object, and
                // strictly, so exactly 2,000 passes.
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[j, 7].Value, 2000, false))
                {
                    strReason = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[j, 7].Value, 2000, false))
                {
                    strReason = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[j, 7].Value, 2000, false))
                {
                    strReason = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[j, 7].Value, 2000, false))
                {
                    strReason = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // Each 80GA donee row needs name, address, city, state, PIN and PAN in columns 0
                // to 5, and each blank field gives its own finding.
                if ((spr80GA_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GA_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GA_Sheet1.Cells[j, 2].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GA_Sheet1.Cells[j, 3].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GA_Sheet1.Cells[j, 4].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GA_Sheet1.Cells[j, 5].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                // A donee PAN equal to the verification PAN is reported. When both are blank they
                // compare equal, so a blank donee PAN then yields this finding as well as the
                // blank-PAN one.
                if ((spr80GA_Sheet1.Cells[j, 5].Text ?? "") == (txtVerificationPAN.Text ?? ""))
                {
                    strReason = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  80GB --------------
            int loopTo41 = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo41; j++)
            {
                // The 80GB rows use the same six required fields and the same PAN comparison as
                // 80GA.
                if ((spr80GB_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 2].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 3].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 4].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 5].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction without qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GB_Sheet1.Cells[j, 5].Text ?? "") == (txtVerificationPAN.Text ?? ""))
                {
                    strReason = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  80GC --------------
            int loopTo42 = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo42; j++)
            {
                // The 80GC rows use the same six required fields and the same PAN comparison as
                // 80GA.
                if ((spr80GC_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 2].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 3].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 4].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 5].Text ?? "") == string.Empty)
                {
                    strReason = "80G-100% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GC_Sheet1.Cells[j, 5].Text ?? "") == (txtVerificationPAN.Text ?? ""))
                {
                    strReason = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            // '---------------------------------------  80GD --------------
            int loopTo43 = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo43; j++)
            {
                // The 80GD rows use the same six required fields and the same PAN comparison as
                // 80GA.
                if ((spr80GD_Sheet1.Cells[j, 0].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deductionsubject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 1].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 2].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 3].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 4].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 5].Text ?? "") == string.Empty)
                {
                    strReason = "80G-50% deduction subject to qualifying limit Row(" + Conversions.ToString(j + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if ((spr80GD_Sheet1.Cells[j, 5].Text ?? "") == (txtVerificationPAN.Text ?? ""))
                {
                    strReason = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }

            if (Conversion.Val(txtTotalIncome.Text) == 0d & Conversion.Val(txtTaxPayableIncome.Text) > 0d)
            {
                // A positive tax payable with a zero or blank total income is reported.
                strReason = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            {
                // ---------------------------------------  Computation Checkings  --------------
                if (Math.Round((Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text)) * 0.08d) > Conversion.Val(txtGTO8Per.Text))
                {
                    // Math.Round without a mode rounds halves to the nearest even number. Example:
                    // other receipts of 1,000,000 and cash of 250,000 give 100,000 at 8%, so a
                    // declared 44AD income of 95,000 is reported.
                    strReason = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGrossInc44AD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Math.Round(Conversion.Val(txtGTOaccount.Text) * 0.06d) > Conversion.Val(txtGTO6Per.Text))
                {
                    // Receipts by account-payee channels use the 6% floor; for example, 500,000
                    // requires at least 30,000.
                    strReason = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGTO6Per";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5d) > Conversion.Val(txt44ADA.Text))
                {
                    // For 44ADA the income must be at least half the receipts, so 2,000,000 of
                    // receipts needs 1,000,000.
                    strReason = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txt44ADA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text) < Conversion.Val(txtGTO8Per.Text))
                {
                    // These two checks set the upper bound: declared income at either rate may not
                    // exceed the receipts it is drawn from.
                    strReason = "Income u/s 44AD is more than the Gross Receipts.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGTO8Per";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(txtGTOaccount.Text) < Conversion.Val(txtGTO6Per.Text))
                {
                    strReason = "Income u/s 44AD is more than the Gross Receipts.";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGTO6Per";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(txtGTO44AD.Text) > 20000000d && Conversion.Val(txtGTOCash.Text) > Conversion.Val(txtGTO44AD.Text) * 0.05d)
                {
                    // Both conditions must hold. Example: 25,000,000 of receipts allows cash up to
                    // 1,250,000 (5%), so 1,500,000 is reported. Receipts of exactly 20,000,000
                    // never trigger the rule.
                    strReason = "If Gross Receipts u/s 44AD are more than Rs.2 Crore and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGTO44AD";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }

                if (Conversion.Val(txtGTO44ADA.Text) > 5000000d && Conversion.Val(txtGTO44ADACash.Text) > Conversion.Val(txtGTO44ADA.Text) * 0.05d)
                {
                    // The 44ADA rule has the same shape as the 44AD one, with a 5,000,000 limit
                    // and its own cash box.
                    strReason = "If Gross Receipts u/s 44ADA are more than Rs.5000000 and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                    sprValidation_Sheet1.Cells[intValRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGTO44ADA";
                    WriteErrorFile(intValRow, strReason);
                    intValRow += 1;
                }
            }
            // ' ------------------ Others -----------
            if (!blnNewTaxRegime && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text) + Conversion.Val(txtLTCG112A.Text))
            {
                // Applies only in the old regime: the gross total including LTCG 112A must exactly
                // equal salary plus business, house property, other sources and LTCG 112A. For
                // example, 300,000 + 400,000 − 50,000 + 20,000 + 0 requires 670,000.
                strReason = "Total of Business+ Salary+House Propery+Other Sources+LTCG 112A should be equal to Gross Salary";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtGrossTotIncomeIncLTCG112A";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }
            // ' --------------------------------------- Others --------------
            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                strReason = "TCS Claimed should be equal to Schedule TCS.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (Conversion.Val(txtHouseIncome.Text) < -200000d & (cboHPType.Text ?? "") == "Self Occupied")
            {
                // For a property typed exactly "Self Occupied", a loss beyond 200,000 is reported.
                strReason = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtHouseIncome";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (((cboHPType.Text ?? "") == "Self Occupied" | (cboHPType.Text ?? "") == "") & (Conversion.Val(txtHPRent.Text) > 0d | Conversion.Val(txtHPMuncipal.Text) > 0d))
            {
                // A blank property type is treated like self-occupied, and in either case any
                // positive rent or municipal tax is a finding.
                strReason = "If Property is Self Occupied then Gross rent received/ receivable/ letable value and Tax paid to local authorities should be Zero.";
                sprValidation_Sheet1.Cells[intValRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intValRow, 1].Tag = "txtHouseIncome";
                WriteErrorFile(intValRow, strReason);
                intValRow += 1;
            }

            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                // The verdict comes from the grid's own count of non-empty rows, not from
                // intValRow, so it reflects whatever the checks above left in the grid.
                blnValErr = false;
            }

            if (blnValErr & intButton == 0)
            {
                // intButton 0 with no findings shows the confirmation and then runs
                // ComputationDetails. intButton 0 with findings matches none of the branches, so
                // the method returns with only the grid filled.
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly);
                ComputationDetails();
            }
            else if (!blnValErr & intButton == 1)
            {
                // With findings in mode 1, the message names filePath as the generated file and
                // TabControl1 switches to tab index 12.
                Interaction.MsgBox("Json File Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                TabControl1.SelectTab(12);
            }
            else if (blnValErr & intButton == 1)
            {
                MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);

                // With no findings in mode 1, the JSON at filePath goes through
                // JsonValidationSW.ITRSelection with "4U" before ComputationDetails runs.
                var JSValidation = new JsonValidationSW();
                JSValidation.ITRSelection("4U", filePath);

                ComputationDetails();

                // Tax still due in the ITR-U box selects the critical reminder; a zero or blank
                // box selects the information message.
                if (Conversion.Val(txtITRUTaxDue.Text) > 0d)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount in ITR-U make sure that you have given the payment details or not.\r\nPlease confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
                }
                else
                {
                    Interaction.MsgBox("Json File Genarated is a Valid Json File.\r\n It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
                }

                if (!blnNonAck)
                {
                    // The handler is called with a null sender and null event args, so it must not
                    // depend on them. It runs only when blnNonAck is false.
                    PicNonEReturnAckno_Click(null, null);
                }
            }
        }
    }
}
