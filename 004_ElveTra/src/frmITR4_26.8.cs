/*
 * Runs the ITR-4 pre-submission checks over this form's text boxes, combos and grids and records
 * each failed check as one row of the validation grid. CheckJsonFileForValidation works through
 * the sections in a fixed order: personal data and tax regime, house property, deductions, salary,
 * business, taxes paid, donations and presumptive income. Every failing check writes a numeric
 * code into the column 0 tag and a control name into the column 1 tag of the row at a shared
 * cursor, then passes the message to WriteErrorFile and advances the cursor. At the end, the
 * grid's non-empty row count and the caller's button code choose the path. With no errors, the
 * method runs ComputationDetails and, after JSON generation, a further check through
 * JsonValidationSW. With errors, it shows a message.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// intButton tells the method where it was called from. 0 is a check-only run and 1 follows
        /// JSON generation into filePath. Only these two values reach a branch in the final block.
        /// A run that finds errors with button 0 shows nothing at the end, so the filled validation
        /// grid is its only visible result. Nothing is returned. Callers see the outcome through
        /// message boxes, the grid, and the follow-up calls made on success.
        /// </summary>
        private void CheckJsonFileForValidation(short intButton)
        {
            string strError;
            // The cursor to the next free validation row. Each failing check writes at this index
            // and then increments it, so entries keep the order in which the checks run and no two
            // checks overwrite each other's row.
            int intCurRow;
            // True means "no error found so far". No single check changes it. It is set false only
            // once, at the very end, from the validation grid's non-empty row count, not from
            // intCurRow.
            bool blnTxError;
            // Running total reused for more than one purpose. It first sums savings account
            // interest from the other-sources grid so the 80TTA branch can tell whether any such
            // interest exists. It is then reset to zero twice after the Chapter VI-A loop and not
            // read again.
            double dblEntertainAll = 0;
            blnTxError = true;

            // Clears what an earlier run left in the validation grid before it is resized, so
            // stale messages and tags cannot mix with the entries written in this run.
            sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, false);
            // The validation grid is fixed at 50 rows and 2 columns before any check runs. Column
            // 0 and column 1 carry the per-entry tags, and the cursor restarts at the first row.
            sprValidation_Sheet1.RowCount = 50;
            sprValidation_Sheet1.ColumnCount = 2;
            intCurRow = 0;

            // Reads the director flag from the first row of the assessee table. Any value other
            // than exactly "No", compared case-sensitively and including an empty value, shows a
            // warning box. The warning is not added to the validation grid, so it does not stop
            // the run from ending in success. An empty assessee table would throw here before any
            // check runs.
            if (Operators.CompareString(dtAssesseeInfo.Rows[0]["AssDirector"].ToString(), "No", false) != 0)
            {
                MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.");
            }

            // Every check below follows one pattern. It builds the message, sets the column 0 tag
            // to a numeric code and the column 1 tag to the name of the control concerned, hands
            // the row index and text to WriteErrorFile, then advances the cursor.
            // Operators.CompareString with false does a binary, case-sensitive comparison, returns
            // 0 on a match, and treats null the same as an empty string.
            if (Operators.CompareString(cboSecAdd.Text, "", false) == 0)
            {
                strError = "PERSONAL INFORMATION :Select Option Is the secondary address same as primary address?.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboSecAdd";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // The two addresses count as the same only when the first, third and fourth address
            // fields all match exactly. The second field and the city are not compared. Single &
            // evaluates all four comparisons without short-circuiting, so each text box is always
            // read.
            if (Operators.CompareString(cboSecAdd.Text, "No", false) == 0 & Operators.CompareString(txtAddress1.Text, txtSecAddress1.Text, false) == 0 & Operators.CompareString(txtAddress3.Text, txtSecAddress3.Text, false) == 0 & Operators.CompareString(txtAddress4.Text, txtSecAddress4.Text, false) == 0)
            {
                strError = "PERSONAL INFORMATION :If Option 'No' selected then Primary address should not be same as Secondary address.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboSecAdd";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            //Checking Exempt income data
            for (int intRow = 0, loopTo = checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow = checked((short)unchecked(intRow + 1)))
            {
                // The exempt-income rows are walked from index 0 to NonEmptyRowCount - 1. An empty
                // grid gives a bound of -1, so the body never runs. The step casts through short
                // inside checked, so an index past 32767 would raise OverflowException. The
                // message shows the row as index plus one. This check on column 0 has a
                // counterpart in the later exempt-income loop, so a blank category produces two
                // entries with different wording.
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Other Exemption :Select Case the category at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // Column 1 holds the sub-category. It is tested independently of column 0, so a
                // row with both cells blank adds two entries here.
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                {
                    strError = "Other Exemption :Select the SubCategory at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A description in column 3 is required only when the raw sub-category value
                // equals one of three codes. The three object equality tests are OR-ed as objects
                // and converted to Boolean. && then skips the description test for every other
                // sub-category, including a blank one.
                if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[intRow, 1].Value, "Incmexmptcircular", false), Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[intRow, 1].Value, "Incmexmptnotification", false)), Operators.CompareObjectEqual(sprExemptIncome_Sheet1.Cells[intRow, 1].Value, "Receiptnotincme", false))) && Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 3].Text, "", false) == 0)
                {
                    strError = "Other Exemption :Select the Description at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            //  Personal Information
            if (!cboStatus.Text.StartsWith("Firm"))
            {
                // The whole tax-regime block runs only when the status text does not start with
                // "Firm". StartsWith here is case-sensitive and uses the current culture. Leaving
                // the 10IEA question blank is itself an entry, and with a blank answer none of the
                // Yes or No sub-checks below apply.
                if (Operators.CompareString(cboOutNewTax.Text, "", false) == 0)
                {
                    strError = "PERSONAL INFORMATION : *  Have you filed form 10IEA within due date for any earlier assessment year for choosing old tax regime?";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A Yes answer leads to three sub-checks of the companion fields. Each can fire on
                // its own, so one missing acknowledgement number can produce two or three entries.
                if (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0)
                {
                    // Single | makes both the assessment-year combo and the acknowledgement box
                    // always read. Either being empty fires.
                    if (Operators.CompareString(cboAY1.Text, "", false) == 0 | Operators.CompareString(txtForm10IEAAckNo.Text, "", false) == 0)
                    {
                        strError = "PERSONAL INFORMATION :Tax Regine -At (A) Please Fill Form 10IEA Details for Old Tax Regime";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtForm10IEAAckNo";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // | binds tighter than &&, so this reads as (cbo1 empty or "Yes") && (cboAY1
                    // empty or acknowledgement empty). Example: cbo1 "Yes" with a year chosen but
                    // no acknowledgement fires; cbo1 "No" never fires here. It tests the same two
                    // fields as the previous check, so both entries can appear for one gap.
                    if (Operators.CompareString(cbo1.Text, "", false) == 0 | Operators.CompareString(cbo1.Text, "Yes", false) == 0 && (Operators.CompareString(cboAY1.Text, "", false) == 0 | Operators.CompareString(txtForm10IEAAckNo.Text, "", false) == 0))
                    {
                        strError = "PERSONAL INFORMATION :Tax Regine -At (A)ii- Please Fill Form 10IEA Details for New Tax Regime";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtForm10IEAAckNo";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // Again | binds before &&, giving three conditions: cbo1 is "No" && (cbo2
                    // empty or "Yes") && (second date not parseable or second acknowledgement
                    // empty). Example: cbo1 "No", cbo2 "Yes", a valid date and an empty
                    // acknowledgement fires. cbo2 "No" never fires. IsDate accepts any text the VB
                    // runtime can parse as a date in the current culture.
                    if (Operators.CompareString(cbo1.Text, "No", false) == 0 && Operators.CompareString(cbo2.Text, "", false) == 0 | Operators.CompareString(cbo2.Text, "Yes", false) == 0 && !Information.IsDate(mskForm10IEADate2.Text) | Operators.CompareString(txtForm10IEAAckNo2.Text, "", false) == 0)
                    {
                        strError = "PERSONAL INFORMATION :Tax Regine -At (A)ii b(i)- Please Fill Form 10IEA Details for New Tax Regime";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtForm10IEAAckNo";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }

                // This check sits outside the "Yes" block and handles option B. With the first
                // answer "No", it fires when (cbo3 empty or "Yes") && (third date not parseable or
                // third acknowledgement empty), using the same grouping rules as above.
                if (Operators.CompareString(cboOutNewTax.Text, "No", false) == 0 && Operators.CompareString(cbo3.Text, "", false) == 0 | Operators.CompareString(cbo3.Text, "Yes", false) == 0 && !Information.IsDate(mskForm10IEADate3.Text) | Operators.CompareString(txtForm10IEAAckNo3.Text, "", false) == 0)
                {
                    strError = "PERSONAL INFORMATION :Tax Regine -At (B)(i)- Please Fill Form 10IEA Details for Old Tax Regime";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtForm10IEAAckNo";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A "Yes" to the first question combined with a "Yes" in cbo3 is reported as a
                // conflict between options A and B. Single & evaluates both sides.
                if (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0 & Operators.CompareString(cbo3.Text, "Yes", false) == 0)
                {
                    strError = "PERSONAL INFORMATION :Please Read Option (A) and Option (B) In Tax Regime section";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A "No" answer with cbo3 left blank lands here. The option B check above can fire
                // for the same input, because a blank cbo3 satisfies its first condition, so two
                // entries may appear.
                if (Operators.CompareString(cboOutNewTax.Text, "No", false) == 0 & Operators.CompareString(cbo3.Text, "", false) == 0)
                {
                    strError = "PERSONAL INFORMATION :Please Read Option (A) and Option (B) In Tax Regime Section";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboOutNewTax";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // blnNewTaxRegime is form state set elsewhere, from the computation side. This
                // check and the next compare it with the ITR combo and flag either disagreement. A
                // combo value other than exactly "Yes" or "No" passes both.
                if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & !blnNewTaxRegime)
                {
                    strError = "PERSONAL INFORMATION : Not Opting new tax regime in computation but selected in ITR.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0 & blnNewTaxRegime)
                {
                    strError = "PERSONAL INFORMATION : Opting new tax regime in computation but Not selected in ITR.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboNewTaxRegime";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The first comparison is joined by && to the result of three & comparisons: new
                // regime "Yes" && (first answer "Yes" and cbo1 "No" and cbo2 "No"). The mismatch
                // is shown through TPITRMod1.ShowErrorMessage only. No grid row is written, so it
                // does not block the success path.
                if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 && Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0 & Operators.CompareString(cbo1.Text, "No", false) == 0 & Operators.CompareString(cbo2.Text, "No", false) == 0)
                {
                    TPITRMod1.ShowErrorMessage("In ITR Return You Have Selelect Old Tax Regime Please check Tax Regime In Computation.");
                }

                // Mirror of the previous warning: new regime "No" && (first answer "No" and cbo3
                // "No"). It is also shown only as a message box, with no grid entry.
                if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0 && Operators.CompareString(cboOutNewTax.Text, "No", false) == 0 & Operators.CompareString(cbo3.Text, "No", false) == 0)
                {
                    TPITRMod1.ShowErrorMessage("In ITR Return You Have Selelect New Tax Regime Please Check Tax Regime In Computation.");
                }
            }

            //  Income Details (HP)
            if (Conversion.Val(txttotHPInt.Text) > 0d)
            {
                // Loan rows for house-property interest are checked only when the total interest
                // box parses above zero. Conversion.Val reads leading numeric text and returns 0
                // for blank or non-numeric input, so a blank total skips the whole table. Columns
                // 1 to 3 must be non-empty and column 4 must parse as a date. Each failing column
                // adds its own entry.
                for (int intRow = 0, loopTo1 = checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo1; intRow = checked(intRow + 1))
                {
                    if (Operators.CompareString(sprHPInterest_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                    {
                        strError = "Income Details(HP)-Please select Loan Taken From at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprHPInterest_Sheet1.Cells[intRow, 2].Text, "", false) == 0)
                    {
                        strError = "Income Details(HP)-Please enter Bank Name at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprHPInterest_Sheet1.Cells[intRow, 3].Text, "", false) == 0)
                    {
                        strError = "Income Details(HP)-Please enter Loan A/c No  at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // The loan date is judged on the displayed text, so a blank cell, a partial
                    // entry or text the runtime cannot parse as a date all fail.
                    if (!Information.IsDate(sprHPInterest_Sheet1.Cells[intRow, 4].Text))
                    {
                        strError = "Income Details(HP)-Please enter Date of Loan at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }

            //  Details of Income from House Property
            if (sprHouseProperty_Sheet1.NonEmptyColumnCount > 3)
            {
                // The house-property grid holds one property per column after column 0, which the
                // walk below skips. More than three non-empty columns therefore means at least
                // three property columns. Example: the leading column plus three properties gives
                // 4 and fires; two properties give 3 and pass.
                strError = "More than 2 House Property Not allowed in ITR-1.Please seclect Other ITR";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Walks the property columns from 1 onward. A column gets the per-property checks only
            // when its row 19 value parses to non-zero or its row 3 pincode text is exactly 6
            // characters. Other columns are skipped silently, and the column index is what the
            // messages quote as the property number.
            for (int intClmn = 1, loopTo2 = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1); intClmn <= loopTo2; intClmn = checked(intClmn + 1))
            {
                // For eeach Property Column
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, intClmn].Value)) != 0d | Strings.Len(sprHouseProperty_Sheet1.Cells[3, intClmn].Text) == 6)
                {
                    // Rows 0 to 2 of each property column hold the owner's address, town and
                    // state, and each must be non-empty. A property missing all three produces
                    // three separate entries.
                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[0, intClmn].Text, "", false) == 0)
                    {
                        strError = "Details of Income from House Property : Please give the Address of owner in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[1, intClmn].Text, "", false) == 0)
                    {
                        strError = "Details of Income from House Property : Please give the Town / City of owner in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[2, intClmn].Text, "", false) == 0)
                    {
                        strError = "Details of Income from House Property : Please select the State from the given list in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // The country code in row 20 is required only when the state text is exactly
                    // "FOREIGN" in upper case. Single & means both cells are always read.
                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[2, intClmn].Text, "FOREIGN", false) == 0 & Operators.CompareString(sprHouseProperty_Sheet1.Cells[20, intClmn].Text, "", false) == 0)
                    {
                        strError = "Details of Income from House Property : Please select the country code from the given list in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // A property admitted through a non-zero row 19 value still needs pincode text
                    // of at least six characters. Longer text passes this test, since only a short
                    // length is flagged.
                    if (Strings.Len(sprHouseProperty_Sheet1.Cells[3, intClmn].Text) < 6)
                    {
                        strError = "Details of Income from House Property : Please give the Pincode in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // Flags a property whose row 9 value parses to zero while its row 11 value is
                    // positive. This entry is the only per-property check tagged 2 instead of 3.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intClmn].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intClmn].Value)) > 0d)
                    {
                        strError = "Details of Income from House Property : Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // Compares the raw row 4 value with the text "True" as objects. When they
                    // match, the property is treated as co-owned and must have co-owner rows and
                    // shares that add up.
                    if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intClmn].Value, "True", false))
                    {
                        // For Co-owner
                        bool blnCoowner = false;
                        // Searches the co-owner grid for any row whose column 0 parses to the same
                        // number as this property column, and stops at the first hit. intClmn is
                        // turned into text and back into a double for the comparison, which yields
                        // the same whole number.
                        for (var intCoOwnRow = 0; intCoOwnRow <= checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1); intCoOwnRow = checked((short)unchecked(intCoOwnRow + 1)))
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[(int)intCoOwnRow, 0].Value)) == Conversions.ToDouble(intClmn.ToString()))
                            {
                                blnCoowner = true;
                                break;
                            }
                        }

                        // A co-owned property with no matching row in the co-owner grid gives one
                        // entry, and the share check that follows is skipped.
                        if (!blnCoowner)
                        {
                            strError = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                            sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                            sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                            WriteErrorFile(intCurRow, strError);
                            intCurRow = intCurRow + 1;
                        }

                        if (blnCoowner)
                        {
                            double dblCoOwnShare = 0;
                            // Sums column 4 over every co-owner row tied to this property, not
                            // only the first one found above, to get the co-owners' combined
                            // share.
                            for (var intCoOwnRow = 0; intCoOwnRow <= checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1); intCoOwnRow = checked((short)unchecked(intCoOwnRow + 1)))
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[(int)intCoOwnRow, 0].Value)) == Conversions.ToDouble(intClmn.ToString()))
                                {
                                    dblCoOwnShare += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[(int)intCoOwnRow, 4].Value));
                                }
                            }

                            // The row 5 value is multiplied by 100 before the co-owner sum is
                            // added, so it is read on a 0 to 1 scale while co-owner column 4 is
                            // read as a percent. The rounded total must equal exactly 100.
                            // Example: row 5 is 0.5 and co-owners hold 30 and 20, giving round(30
                            // + 20 + 50) = 100, which passes. Co-owners of 30 and 10 give 90, and
                            // the message quotes 90.
                            if (Math.Round(dblCoOwnShare + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intClmn].Value)) * 100d) != 100d)
                            {
                                strError = "Details of Income from House Property : In case of co-owned house property assessee's share plus co-owner(s) share should be equal to 100 %. in Propety No. " + intClmn + " it is " + Math.Round(dblCoOwnShare + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intClmn].Value)) * 100d);
                                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                                WriteErrorFile(intCurRow, strError);
                                intCurRow = intCurRow + 1;
                            }
                        }

                        // Still inside the co-owned branch, this runs whether or not co-owner rows
                        // were found. A row 5 share that parses to zero combined with a positive
                        // row 16 amount gives an entry.
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intClmn].Value)) == 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intClmn].Value)) > 0d)
                        {
                            strError = "Details of Income from House Property : Assessee cannot claim interest on borrowed capital if assessee's share of co-owned property is zero";
                            sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                            sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                            WriteErrorFile(intCurRow, strError);
                            intCurRow = intCurRow + 1;
                        }
                    }

                    // Row 6 holds the property type. A blank type gives an entry, and the "Let
                    // Out" test below then cannot match.
                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, intClmn].Text, "", false) == 0)
                    {
                        strError = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // Only the exact text "Let Out" requires tenant rows. Tenant rows are matched
                    // to the property the same way as co-owners, through column 0 of the tenant
                    // grid parsed as a number and compared with the column index. The first match
                    // stops the search.
                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, intClmn].Text, "Let Out", false) == 0)
                    {
                        // For Let Out Property
                        bool blnTenant = false;
                        for (var intCoOwnRow = 0; intCoOwnRow <= checked(sprTenantDetails_Sheet1.NonEmptyRowCount - 1); intCoOwnRow = checked((short)unchecked(intCoOwnRow + 1)))
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTenantDetails_Sheet1.Cells[(int)intCoOwnRow, 0].Value)) == Conversions.ToDouble(intClmn.ToString()))
                            {
                                blnTenant = true;
                                break;
                            }
                        }

                        if (!blnTenant)
                        {
                            strError = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " + Conversions.ToString(intClmn) + " of Schedule HP.";
                            sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                            sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                            WriteErrorFile(intCurRow, strError);
                            intCurRow = intCurRow + 1;
                        }
                    }
                }
            }

            // Separate from the property columns, every co-owner row must have a column 4 percent
            // that parses to non-zero. The message shows the zero-based loop index rather than
            // index plus one, so the first row is reported as row 0.
            for (int intRow = 0, loopTo3 = checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo3; intRow = checked((short)unchecked(intRow + 1)))
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[(int)intRow, 4].Value)) == 0d)
                {
                    strError = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " + Conversions.ToString(intRow) + " of Schedule HP.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHouseProperty";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Checking Schedule 80C details
            for (int intRwVerCh80C = 0, intLop5VerCh80C = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1); intRwVerCh80C <= intLop5VerCh80C; intRwVerCh80C = checked((short)unchecked(intRwVerCh80C + 1)))
            {
                // Each 80C detail row needs column 1 filled. The message carries no row number, so
                // several blank rows give several identical entries.
                if (Operators.CompareString(spr80CDetails_Sheet1.Cells[(int)intRwVerCh80C, 1].Text, "", false) == 0)
                {
                    strError = "Deduction-Please Enter Policy/Document Identification no in 80C Details.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80CDetails";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // blnHRAClaimed becomes true when any salary allowance row's text starts with "Sec
            // 10(13A)" and its column 2 amount parses above zero. Once set, it never returns to
            // false. The NonEmptyRowCount guard only skips the loop, which would not run for an
            // empty grid anyway.
            bool blnHRAClaimed = false;
            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                for (int intRow = 0, loopTo4 = checked(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo4; intRow = checked((short)unchecked(intRow + 1)))
                {
                    if (sprSalAllowance_Sheet1.Cells[(int)intRow, 0].Text.StartsWith("Sec 10(13A)") && Conversion.Val(sprSalAllowance_Sheet1.Cells[(int)intRow, 2].Text) > 0d)
                    {
                        blnHRAClaimed = true;
                    }
                }
            }

            // The flag is compared with cell row 8, column 1 of the HRA calculation grid. A claim
            // with a zero calculated amount, or a calculated amount with no claim, each gives one
            // entry. The else-if ensures at most one of the two is written.
            if (blnHRAClaimed & Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) == 0d)
            {
                strError = "Income Details(HRA Calculation)-Please check claim HRA u/s 10(13A) in u/s 10 table";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHRACalculation";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }
            else if (!blnHRAClaimed & Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) > 0d)
            {
                strError = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprHRACalculation";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Checking Schedule VI A  Chapter Deductions
            bool bln80CCC = false;
            // bln80CCC and bln80CCD are set inside the next loop and tested right after it. A
            // positive 80CCD row requires PRAN rows, and a positive 80CCC row requires pension
            // fund rows.
            bool bln80CCD = false;
            for (int intRow = 0, loopTo5 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo5; intRow = checked(intRow + 1))
            {
                // An 80DDB row with a positive column 1 amount must name the disease in column 4.
                // && skips the text test for other sections or zero amounts.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80DDB", false) == 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 1].Value)) > 0d && Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 4].Text, "", false) == 0)
                {
                    strError = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // | binds before &&, so either 80CCD code with a positive column 1 amount sets the
                // flag. This loop reads amounts from column 1, while the later Chapter VI-A loop
                // reads column 2.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80CCDEmployeeOrSE", false) == 0 | Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80CCD1B", false) == 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 1].Value)) > 0d)
                {
                    bln80CCD = true;
                }

                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80CCC", false) == 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 1].Value)) > 0d)
                {
                    bln80CCC = true;
                }

                // A positive 80GG row needs column 3 to be numeric text exactly 15 characters
                // long. Non-numeric text goes to the else branch with the same message. Example:
                // fifteen digits pass, fourteen digits fail, and fifteen characters containing a
                // letter fail through the else branch.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80GG", false) == 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 1].Value)) > 0d)
                {
                    if (Versioned.IsNumeric(sprDeduction_Sheet1.Cells[intRow, 3].Text))
                    {
                        if (sprDeduction_Sheet1.Cells[intRow, 3].Text.Length != 15)
                        {
                            strError = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                            sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intCurRow, strError);
                            intCurRow = intCurRow + 1;
                        }
                    }
                    else
                    {
                        strError = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }

            // Single & evaluates both operands. A set 80CCD flag with an empty PRAN grid gives one
            // entry pointing at the deduction grid.
            if (bln80CCD & sprPRANNo_Sheet1.NonEmptyRowCount == 0)
            {
                strError = "Deduction Details-Please enter 12 digit PRAN No in Table for 80CCD(1) /80CCD1B";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Same pattern for 80CCC: a positive claim needs at least one non-empty row in the
            // pension fund grid.
            if (bln80CCC & spr80cccPensionfund_Sheet1.NonEmptyRowCount == 0)
            {
                strError = "Deduction Details- 80CCC-Please enter PRAN No in Table";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Every PRAN row is checked, whether or not 80CCD is claimed. It must be numeric and
            // exactly 12 characters, and | runs both tests. Example: an 11-digit entry or a
            // 12-character entry with a letter each add one entry for that row.
            if (sprPRANNo_Sheet1.NonEmptyRowCount > 0)
            {
                for (int intRow = 0, loopTo6 = checked(sprPRANNo_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo6; intRow = checked((short)unchecked(intRow + 1)))
                {
                    if (!Versioned.IsNumeric(sprPRANNo_Sheet1.Cells[(int)intRow, 0].Text) | !(sprPRANNo_Sheet1.Cells[(int)intRow, 0].Text.Length == 12))
                    {
                        strError = "Deduction Details-Please enter 12 digit PRAN No in Table for 80CCD(1) /80CCD1B at row no  " + Conversions.ToString(checked(intRow + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }

            //  Schedule 80E
            if (Conversion.Val(txtTot80E.Text) > 0d)
            {
                // 80E loan rows are checked only when the 80E total parses above zero. The loop
                // variable indexes rows of the loan grid. Columns 0 to 2 must be non-empty and
                // column 3 must parse as a date, and each failing column adds its own entry.
                for (int intCurCol = 0, intGrid = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1); intCurCol <= intGrid; intCurCol = checked(intCurCol + 1))
                {
                    if (Operators.CompareString(sprInt80E_Sheet1.Cells[intCurCol, 0].Text, "", false) == 0)
                    {
                        strError = "Schedule-80E-Please select Loan Taken From at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80E_Sheet1.Cells[intCurCol, 1].Text, "", false) == 0)
                    {
                        strError = "Schedule-80E-Please enter Bank Name at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80E_Sheet1.Cells[intCurCol, 2].Text, "", false) == 0)
                    {
                        strError = "Schedule-80E-Please enter Loan A/c No  at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (!Information.IsDate(sprInt80E_Sheet1.Cells[intCurCol, 3].Text))
                    {
                        strError = "Schedule-80E-Please enter Date of Loan at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }


            //  Schedule 80EE
            if (Conversion.Val(txtTot80EE.Text) > 0d)
            {
                // Unlike the 80E, 80EEA and 80EEB blocks, this block trims each cell before
                // testing, so a cell holding only spaces counts as empty and the date text is
                // trimmed before IsDate.
                for (int intCurCol = 0, intGrid = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1); intCurCol <= intGrid; intCurCol = checked(intCurCol + 1))
                {
                    if (Operators.CompareString(sprInt80EE_Sheet1.Cells[intCurCol, 0].Text.Trim(), "", false) == 0)
                    {
                        strError = "Schedule-80EE-Please select Loan Taken From at row no." + (intCurCol + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EE_Sheet1.Cells[intCurCol, 1].Text.Trim(), "", false) == 0)
                    {
                        strError = "Schedule-80EE-Please enter Bank Name at row no." + (intCurCol + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EE_Sheet1.Cells[intCurCol, 2].Text.Trim(), "", false) == 0)
                    {
                        strError = "Schedule-80EE-Please enter Loan A/c No  at row no." + (intCurCol + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (!Information.IsDate(sprInt80EE_Sheet1.Cells[intCurCol, 3].Text.Trim()))
                    {
                        strError = "Schedule-80EE-Please enter Date of Loan at row no." + (intCurCol + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }


            //  Schedule 80EEA
            if (Conversion.Val(txtTot80EEA.Text) > 0d)
            {
                // Same four-column test for 80EEA loans, run only when the 80EEA total parses
                // above zero. Cells are not trimmed here, so whitespace passes the emptiness
                // tests.
                for (int intCurCol = 0, intGrid = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1); intCurCol <= intGrid; intCurCol = checked(intCurCol + 1))
                {
                    if (Operators.CompareString(sprInt80EEA_Sheet1.Cells[intCurCol, 0].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEA-Please select Loan Taken From at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EEA_Sheet1.Cells[intCurCol, 1].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEA-Please enter Bank Name at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EEA_Sheet1.Cells[intCurCol, 2].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEA-Please enter Loan A/c No  at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (!Information.IsDate(sprInt80EEA_Sheet1.Cells[intCurCol, 3].Text))
                    {
                        strError = "Schedule-80EEA-Please enter Date of Loan From at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }

            //  Schedule 80EEB
            if (Conversion.Val(txtTot80EEB.Text) > 0d)
            {
                // Same four-column test for 80EEB loans, gated on the 80EEB total being above
                // zero.
                for (int intCurCol = 0, intGrid = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1); intCurCol <= intGrid; intCurCol = checked(intCurCol + 1))
                {
                    if (Operators.CompareString(sprInt80EEB_Sheet1.Cells[intCurCol, 0].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEB-Please select Loan Taken From at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EEB_Sheet1.Cells[intCurCol, 1].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEB-Please enter Bank Name at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprInt80EEB_Sheet1.Cells[intCurCol, 2].Text, "", false) == 0)
                    {
                        strError = "Schedule-80EEB-Please enter Loan A/c No at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (!Information.IsDate(sprInt80EEB_Sheet1.Cells[intCurCol, 3].Text))
                    {
                        strError = "Schedule-80EEB-Please enter Date of Loan at row no." + Conversions.ToString(checked(intCurCol + 1)).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }


            // Salary and 16 Deduction
            if (Operators.CompareString(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0d)
            {
                strError = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Schedule 80GGC
            for (int intRow = 0, loopTo7 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo7; intRow = checked(intRow + 1))
            {
                // Each 80GGC donation row must have columns 0, 5 and 6 non-empty. Every blank
                // column adds its own entry with the one-based row number.
                if (Operators.CompareString(spr80GGC_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Schedule 80GGC:Please enter the date of donation " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GGC_Sheet1.Cells[intRow, 5].Text, "", false) == 0)
                {
                    strError = "Schedule 80GGC:Please enter the Transaction ref.no " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GGC_Sheet1.Cells[intRow, 6].Text, "", false) == 0)
                {
                    strError = "Schedule 80GGC:Please enter the valid 11 digit IFSC code " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Schedule 80DD
            for (int intRow = 0, loopTo8 = checked(spr80DD_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo8; intRow = checked(intRow + 1))
            {
                // Each 80DD row must fill columns 0, 2 and 5. Columns 3, 4 and 6 have the length
                // rules below.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Schedule 80DD:Please select the Nature of Disability " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 2].Text, "", false) == 0)
                {
                    strError = "Schedule 80DD:Please select the Type of dependent " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // PAN in column 3 must be exactly 10 characters. A blank cell fails both sides of
                // |, yet the row still gets only one entry.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 3].Text, "", false) == 0 | !(Strings.Len(spr80DD_Sheet1.Cells[intRow, 3].Text) == 10))
                {
                    strError = "Schedule 80DD:Please enter the valid PAN No " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // Aadhaar in column 4 is optional: a blank cell passes, and any other text must be
                // exactly 12 characters. Example: 11 digits fail and 13 digits fail.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 4].Text, "", false) != 0 & !(Strings.Len(spr80DD_Sheet1.Cells[intRow, 4].Text) == 12))
                {
                    strError = "Schedule 80DD:Please enter the valid 12 digit Aadhar No " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 5].Text, "", false) == 0)
                {
                    strError = "Schedule 80DD:Please enter the Type of disability " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The acknowledgement in column 6 is likewise optional, but when present it must
                // be exactly 15 characters.
                if (Operators.CompareString(spr80DD_Sheet1.Cells[intRow, 6].Text, "", false) != 0 & !(Strings.Len(spr80DD_Sheet1.Cells[intRow, 6].Text) == 15))
                {
                    strError = "Schedule 80DD:Please enter the Ack no " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80DD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Schedule 80U
            for (int intRow = 0, loopTo9 = checked(spr80U_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo9; intRow = checked(intRow + 1))
            {
                // 80U rows must fill column 0 and column 2. The column 3 acknowledgement follows
                // the same optional, exactly-15-characters rule as 80DD.
                if (Operators.CompareString(spr80U_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Schedule 80U:Please select the Nature of Disability " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80U";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80U_Sheet1.Cells[intRow, 2].Text, "", false) == 0)
                {
                    strError = "Schedule 80U:Please enter Type of disability " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80U";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A blank column 3 passes. Any non-blank text of a length other than 15 fires.
                if (Operators.CompareString(spr80U_Sheet1.Cells[intRow, 3].Text, "", false) != 0 & !(Strings.Len(spr80U_Sheet1.Cells[intRow, 3].Text) == 15))
                {
                    strError = "Schedule 80U:Please enter the Ack no " + "at row no." + Conversions.ToString(checked(intRow + 1)).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80U";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Schedule 80G
            // Cash donation not allowed more than 2000
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000)
            {
                // The total cash donation box must not exceed 2000: exactly 2000 passes and
                // 2000.01 fires. The entry carries code 6 and the control name that is set just
                // below.
                strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 6;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80U";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Business income
            if (Conversion.Val(txtBusinessIncome.Text) == 0d)
            {
                // A business income that parses to zero, including a blank box, is recorded as an
                // entry. It is the only check here that also paints its validation row red.
                strError = "Income and Deduction  -- You are Showing Business Income Zero in this return.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtBusinessIncome";
                sprValidation_Sheet1.Rows[intCurRow].BackColor = Color.Red;
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Verification
            if (Operators.CompareString(cboCapacity.Text, "", false) == 0 | !cboCapacity.Text.Contains("-"))
            {
                // Any capacity text containing a hyphen is accepted, such as "K-Karta". Blank text
                // fails both sides of |, which is evaluated in full, and still gives one entry.
                strError = "Verfication: Please select Capacity in Verification.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboCapacity";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboCapacity.Text, "K-Karta", false) != 0 & Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                // For a status of exactly "HUF", only the capacity text "K-Karta" passes. Every
                // other status skips this check.
                strError = "Verfication: Please select Capacity as 'K-Karta' in Verification.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboCapacity";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Personal information
            if (txtFirstName.Text.Length > 25)
            {
                // Length limits on names: first and middle names up to 25 characters, and a
                // surname that is required and up to 75. The first-name and middle-name entries
                // name txtLastName in their tag.
                strError = "PartA Personal Information -  First name upto 25 character only.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtLastName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (txtMiddleName.Text.Length > 25)
            {
                strError = "PartA Personal Information -  Middle name upto 25 character only.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtLastName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtLastName.Text, "", false) == 0 | txtLastName.Text.Length > 75)
            {
                strError = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtLastName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtPAN.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtPAN";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // The first and fourth address fields and the city must each be non-blank and at most
            // 50 characters. The two conditions are joined by |, so an over-long field gives one
            // entry, not two.
            if (Operators.CompareString(txtAddress1.Text, "", false) == 0 | txtAddress1.Text.Length > 50)
            {
                strError = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtAddress4.Text, "", false) == 0 | txtAddress4.Text.Length > 50)
            {
                strError = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtCity.Text, "", false) == 0 | txtCity.Text.Length > 50)
            {
                strError = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtCity";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Non-empty address fields must also pass the shared IsValidText check. && skips that
            // call for blank fields, so a blank field produces at most the blank-field entry
            // above.
            if (Operators.CompareString(txtAddress1.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress1.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtAddress2.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress2.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress2";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtAddress3.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress3.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress3";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtAddress4.Text, "", false) != 0 && !BriteRex.API21.Shared.IsValidText(txtAddress4.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // State, country, PIN, mobile number and email are each required. Each blank one adds
            // its own entry tagged with its control name.
            if (Operators.CompareString(cboState.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboState";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboCountry.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  Country should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboCountry";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtPIN.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtPIN";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtMobileNo1.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtMobileNo1";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtEmail.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtEmail";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtEmail.Text, "", false) != 0)
            {
                // A filled email is tested with IsValidEmail. A valid one has its background reset
                // to white, which removes any highlight on the control. A blank email gets only
                // the blank entry above.
                if (!IsValidEmail(txtEmail.Text))
                {
                    strError = "Part-A General  --Please Enter a valid Email Address 1";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtEmail";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
                else
                {
                    txtEmail.BackColor = Color.White;
                }
            }

            if (Operators.CompareString(txtEmailAddressSec.Text, "", false) != 0)
            {
                // The second email is optional. It is tested only when filled, and gets the same
                // white reset when valid.
                if (!IsValidEmail(txtEmailAddressSec.Text))
                {
                    strError = "Part-A General  --Please Enter a valid Email Address 2";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtEmailAddressSec";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
                else
                {
                    txtEmailAddressSec.BackColor = Color.White;
                }
            }

            // Strings.Len counts characters and returns 0 for null, so a blank acknowledgement
            // passes this check. Here only over-long text, above 15 characters, fires.
            if (Strings.Len(txtAcknowNo.Text) > 15)
            {
                strError = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character";
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAcknowNo";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // The country text is upper-cased and compared with "INDIA". Any other country,
            // including a blank one, requires a zip code of exactly 8 characters.
            if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & !(Strings.Len(txtZipCode.Text) == 8))
            {
                strError = "Part A Personal Information  --  Enter 8 digit zip code .";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtZipCode";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // The date of birth text must parse as a date. A blank masked box fails.
            if (!Information.IsDate(mskDOB.Text))
            {
                strError = "PartA Personal Information  --  Date of Birth should not be valid date";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "mskDOB";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // A representative name is required only when the representative combo reads exactly
            // "Yes".
            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0 && Operators.CompareString(txtReprName.Text, "", false) == 0)
            {
                strError = "FILING STATUS : Name of representative should not be blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtReprName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboEmployerCategory.Text, string.Empty, false) == 0)
            {
                strError = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Professional tax above zero is rejected for the "Not Applicable : NA" employer
            // category. The same category is also checked against salary amounts earlier.
            if (Operators.CompareString(cboEmployerCategory.Text, "Not Applicable : NA", false) == 0 & Conversion.Val(txtSal16iiiDed.Text) > 0d)
            {
                strError = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Leaving the seventh proviso question unanswered is an entry, whatever the other
            // answers are.
            if (Operators.CompareString(cboSevenProvo.Text, "", false) == 0)
            {
                strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboSevenProvo";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
            {
                // This block runs only when the electricity combo reads "Yes". A blank deposit or
                // travel answer gives one combined entry. The | operator evaluates every
                // comparison.
                if (Operators.CompareString(cboDiposited1Crore.Text, "", false) == 0 | Operators.CompareString(cboTravelExpenses.Text, "", false) == 0 | Operators.CompareString(cboElectric.Text, "", false) == 0)
                {
                    strError = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboElectric";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A "Yes" deposit answer needs an amount of at least 1e+07, that is 10,000,000.
                // Example: 9,500,000 fires and 10,000,000 passes.
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 & Conversion.Val(txtDiposited1Crore.Text) < 1e+07)
                {
                    strError = "General Info - deposited amount exceeding Rs. 1 crore.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboElectric";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A "Yes" travel answer needs at least 200,000. Example: 150,000 fires.
                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0 & Conversion.Val(txtTravelExpenses.Text) < 200000d)
                {
                    strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The electricity amount must be at least 100,000. Because the whole block already
                // requires a "Yes" here, this check always runs inside it.
                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0 & Conversion.Val(txtElectric.Text) < 100000d)
                {
                    strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtElectric";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            if (Operators.CompareString(cboStatus.Text, string.Empty, false) == 0)
            {
                strError = "PartA Personal Information  --  Status should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboStatus";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Filing status
            if (Operators.CompareString(cboReturnCode.Text, "17-Revised Return-139(5)", false) == 0)
            {
                // For the exact return code text "17-Revised Return-139(5)", the original
                // acknowledgement, after trimming spaces, and the original filing date must both
                // be present. Each missing one adds its own entry.
                if (Operators.CompareString(Strings.Trim(txtAcknowNo.Text), "", false) == 0)
                {
                    strError = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (!Information.IsDate(txtRetDate.Text))
                {
                    strError = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtRetDate";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Return section and return type are each required. A blank one adds an entry pointing
            // at its combo.
            if (Operators.CompareString(cboReturnCode.Text, string.Empty, false) == 0)
            {
                strError = "PartA Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboReturnType.Text, string.Empty, false) == 0)
            {
                strError = "PartA Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & Operators.CompareString(cboReturnCode.Text, "17-Revised 139(5)", false) == 0)
            {
                // Fires only when the return type is exactly "Original" and the return code equals
                // the literal used in this test. CompareString is case-sensitive, so any other
                // code text skips it.
                strError = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 0;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Schedule BP 44AE
            for (int intRow = 0, loopTo10 = checked(spr44AE_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo10; intRow = checked(intRow + 1))
            {
                // The vehicle registration in column 0 must be present and at most 10 characters.
                // The two conditions are joined by |, so either failure gives one entry.
                if (Operators.CompareString(spr44AE_Sheet1.Cells[intRow, 0].Text, "", false) == 0 | spr44AE_Sheet1.Cells[intRow, 0].Text.Length > 10)
                {
                    strError = "Schedule BP : Enter Vehicle Registration No. upto 10 Character.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr44AE_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                {
                    strError = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The minimum-income test applies only when column 2 exceeds 12. Column 4 must
                // then be at least column 2 × column 3 × 1000. Example: 15 and 10 give 150,000, so
                // 120,000 in column 4 fires. With column 2 at 12, nothing is tested.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[intRow, 2].Value)) > 12d & Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[intRow, 4].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[intRow, 2].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[intRow, 3].Value)) * 1000d)
                {
                    strError = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr44AE";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // The vehicle limit compares the non-empty row count minus one with 10. So 11 rows
            // give 10 and pass, and 12 rows give 11 and fire.
            if (checked(spr44AE_Sheet1.NonEmptyRowCount - 1) > 10)
            {
                strError = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr44AE";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Other sources
            double dblIntOnDeposit = 0;
            // Counts the positive 80TTA and 80TTB rows that reach the counting branches of the
            // Chapter VI-A loop. A count of two or more gives one entry after the loop.
            short intTTCount = 0;
            for (int intRow = 0, loopTo11 = checked(sprOS_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo11; intRow = checked(intRow + 1))
            {
                // Savings interest in column 2 adds to both running totals, while deposit interest
                // adds only to dblIntOnDeposit. These totals feed the 80TTA and 80TTB branches of
                // the Chapter VI-A loop below, so this loop must run first.
                if (Operators.CompareString(sprOS_Sheet1.Cells[intRow, 0].Text, "Interest from Saving Account", false) == 0)
                {
                    dblEntertainAll += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[intRow, 2].Value));
                    dblIntOnDeposit += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[intRow, 2].Value));
                }
                else if (Operators.CompareString(sprOS_Sheet1.Cells[intRow, 0].Text, "Interest from Deposit(Bank/Post Office/Cooperative Society)", false) == 0)
                {
                    dblIntOnDeposit += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[intRow, 2].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[intRow, 0].Value, "DIV", false) && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[intRow, 2].Value)))
                {
                    // A row whose raw value equals "DIV" must have its column 2 amount equal the
                    // sum of columns 1 to 5 in row 0 of the accrual grid. Exact double equality is
                    // required. Since only row 0 is read, every DIV row is compared with the same
                    // quarterly sum.
                    strError = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprOS";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Chapter VIA deductions
            for (int intRow = 0, loopTo12 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo12; intRow = checked(intRow + 1))
            {
                // A blank section code adds an entry. The row then still falls into the else-if
                // chain below, where the return-code branch may catch it.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Chapter VIA Deduction : Select Section code in row no. " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80D", false) == 0)
                {
                    // The 80D amount in column 2 must not exceed the eligible amount worked out in
                    // the 80D schedule box. Equal amounts pass.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // | binds before &&, so this reads as amount > 0 && (self senior-citizen
                    // answer blank or parents answer blank).
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > 0d && Operators.CompareString(cboSeniorCitizenFlag.Text, "", false) == 0 | Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "", false) == 0)
                    {
                        strError = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "cboParentsSeniorCitizenFlag";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }

                if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80G", false) == 0)
                {
                    // Starts an else-if chain, so only the first matching branch runs for each
                    // row. The 80G row's raw column 2 value must equal the parsed 80G schedule
                    // total when compared as objects.
                    if (Operators.ConditionalCompareObjectNotEqual(sprDeduction_Sheet1.Cells[intRow, 2].Value, Conversion.Val(txtTotEligibleDonat80G.Text), false))
                    {
                        strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
                else if (Operators.CompareString(cboReturnCode.Text, "12-After due date-139(4)", false) == 0)
                {
                    // For a return code of exactly "12-After due date-139(4)", every row other
                    // than 80G stops at this branch, whether or not TPITRMod1.BeforeDueDateSction
                    // returns true. So for such returns the 80TTA, 80TTB and 80CCD branches below
                    // are never evaluated, and intTTCount stays 0.
                    if (TPITRMod1.BeforeDueDateSction(sprDeduction_Sheet1.Cells[intRow, 0].Text))
                    {
                        strError = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80TTA", false) == 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > 0d & dblEntertainAll == 0d)
                {
                    // 80TTA with a positive amount fires when no savings interest was summed
                    // earlier. When savings interest exists, this branch fails and the row can
                    // still reach the counting branch lower in the chain.
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80TTB", false) == 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > dblIntOnDeposit)
                {
                    // 80TTB fires when the claimed amount exceeds savings plus deposit interest.
                    // Example: 40,000 claimed against 35,000 of interest fires. A claim within the
                    // total, including zero, falls through to the count test.
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80CCDEmployeeOrSE", false) == 0 & Conversion.Val(txtSal.Text) * 0.1 + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)))
                {
                    // Both limits must be exceeded: 10% of gross salary plus 10, then 10% of net
                    // salary plus 10. Example: salary 500,000 gives 50,010 and net 450,000 gives
                    // 45,010. A claim of 52,000 exceeds both and fires. A claim of 48,000 exceeds
                    // only the net limit, so nothing is written.
                    if (Conversion.Val(txtSalNet.Text) * 0.1 + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)))
                    {
                        strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80CCDEmployer", false) == 0)
                {
                    // Under the old regime, the two government employer categories, matched
                    // exactly, are allowed 14% of net salary plus 10, and every other category 10%
                    // plus 10. Under the new regime, all categories get 14%. Example: net salary
                    // 600,000 gives limits of 84,010 and 60,010.
                    if (!blnNewTaxRegime)
                    {
                        if (Operators.CompareString(cboEmployerCategory.Text, "State Government : SGOV", false) == 0 | Operators.CompareString(cboEmployerCategory.Text, "Central Government : CGOV", false) == 0)
                        {
                            if (Conversion.Val(txtSalNet.Text) * 0.14 + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)))
                            {
                                strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                                WriteErrorFile(intCurRow, strError);
                                intCurRow = intCurRow + 1;
                            }
                        }
                        else if (Conversion.Val(txtSalNet.Text) * 0.1 + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)))
                        {
                            strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                            sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                            sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intCurRow, strError);
                            intCurRow = intCurRow + 1;
                        }
                    }
                    else if (Conversion.Val(txtSalNet.Text) * 0.14 + 10d < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)))
                    {
                        strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80TTA", false) == 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > 0d)
                {
                    // These counting branches are reached only when no earlier branch in the chain
                    // matched the row. So an 80TTA row with no savings interest, or an 80TTB row
                    // above the interest total, is reported but not counted.
                    intTTCount = checked((short)(intTTCount + 1));
                }
                else if (Operators.CompareString(sprDeduction_Sheet1.Cells[intRow, 0].Text, "80TTB", false) == 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[intRow, 2].Value)) > 0d)
                {
                    intTTCount = checked((short)(intTTCount + 1));
                }
            }

            // Claiming both 80TTA and 80TTB with positive amounts gives a single entry, however
            // many rows of each exist.
            if (intTTCount >= 2)
            {
                strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident).";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 2;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Bank details
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                // An empty bank grid is one entry. Otherwise each bank row is checked column by
                // column, and dblEntertainAll is cleared first.
                strError = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }
            else
            {
                dblEntertainAll = 0d;
                for (int intRow = 0, loopTo13 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo13; intRow = checked(intRow + 1))
                {
                    // Strings.Mid is 1-based, so this reads the fifth character of the IFSC text,
                    // which must be "0". An empty cell gives an empty substring, so a blank IFSC
                    // fires here and again in the blank-IFSC check that follows.
                    if (Operators.CompareString(Strings.Mid(sprSchBA_Sheet1.Cells[intRow, 0].Text, 5, 1), "0", false) != 0)
                    {
                        strError = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " + checked(intRow + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                    {
                        strError = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + checked(intRow + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                    {
                        strError = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " + checked(intRow + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    // The account number must be non-blank and pass Versioned.IsNumeric. Text with
                    // letters or spaces fails, and both tests are evaluated.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[intRow, 2].Text, "", false) == 0 | !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[intRow, 2].Text))
                    {
                        strError = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " + checked(intRow + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[intRow, 3].Text, "", false) == 0)
                    {
                        strError = "Please Provide Select Type of account in Bank Detail Row No. " + checked(intRow + 1).ToString();
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }
            }

            // dblEntertainAll is cleared once more and is not read after this point.
            dblEntertainAll = 0d;

            // Salary allowances
            for (int intRow = 0, loopTo14 = checked(sprSalAllowance_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo14; intRow = checked(intRow + 1))
            {
                // Each salary allowance row needs an item chosen in column 0. Blank rows are
                // reported one by one with one-based numbers.
                if (Operators.CompareString(sprSalAllowance_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Salary Detail: Select item from list in salary allowances in row no. " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            if (blnNewTaxRegime)
            {
                // The standard deduction cap depends on the regime flag: 75,000 under the new
                // regime and 50,000 under the old. Example: 60,000 passes under the new regime and
                // fires under the old.
                if (Conversion.Val(txtSal16iaDed.Text) > 75000d)
                {
                    strError = "Salary Detail:New tax regime Standard deduction upto 75 thousand only.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtSal16iaDed";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }
            else if (Conversion.Val(txtSal16iaDed.Text) > 50000d)
            {
                strError = "Salary Detail: Old tax regime Standard deduction upto 50 thousand only.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Entertainment allowance and professional tax are each capped at 5,000. The
            // professional tax entry names txtSal16iaDed as its control.
            if (Conversion.Val(txtSal16iiDed.Text) > 5000d)
            {
                strError = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtSal16iiiDed.Text) > 5000d)
            {
                strError = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Any positive family pension deduction fires unless the status is exactly
            // "Individual".
            if (Conversion.Val(txtDed57iia.Text) > 0d & Operators.CompareString(cboStatus.Text, "Individual", false) != 0)
            {
                strError = "Other Sources Detail: Family pension allowed in case of Individual.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtDed57iia";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Exempt income
            for (int intRow = 0, loopTo15 = checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo15; intRow = checked(intRow + 1))
            {
                // The second exempt-income pass. Its blank-category test repeats the one in the
                // first pass with different wording, so a blank row gets two entries.
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 0].Text, "", false) == 0)
                {
                    strError = "Other Exemption  --  Select Nature of Income in Row No." + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // Compares the raw column 0 value with "AGRI". The amount test is strictly greater
                // than 5001, so 5001 passes and 5001.5 fires.
                if (Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[intRow, 0].Value, "AGRI", false) & Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[intRow, 2].Value)) > 5001d)
                {
                    strError = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // "Any Other" in column 0 requires a description in column 1.
                if (Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 0].Text, "Any Other", false) == 0 & Operators.CompareString(sprExemptIncome_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                {
                    strError = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Taxes paid
            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                // Exact equality of parsed doubles. Val stops at the first character it cannot
                // read, so a box showing "1,000" parses as 1, and such a box usually breaks the
                // equality.
                strError = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Total TDS must equal salary TDS plus other TDS plus 26QC TDS, all parsed with Val,
            // compared exactly.
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Total TCS must equal the TCS schedule total. The same comparison is repeated near
            // the end of the method, so a mismatch adds two entries.
            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                strError = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTCSPaid";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Verification details
            if (Operators.CompareString(txtFullName.Text, string.Empty, false) == 0)
            {
                // The verifier's name, father's name, place and PAN are each required and are
                // tagged with code 5.
                strError = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtFullName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtFatherName.Text, string.Empty, false) == 0)
            {
                strError = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtFatherName";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtFormPlace.Text, string.Empty, false) == 0)
            {
                strError = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtFormPlace";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Operators.CompareString(txtVerificationPAN.Text, string.Empty, false) == 0)
            {
                strError = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // GST details
            for (int intRow = 0, loopTo16 = checked(sprGST_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo16; intRow = checked(intRow + 1))
            {
                // Each GST row needs a column 1 value that parses to non-zero. The GST number in
                // column 0 needs at least 10 characters.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprGST_Sheet1.Cells[intRow, 1].Value)) == 0d)
                {
                    strError = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprGST";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Strings.Len(sprGST_Sheet1.Cells[intRow, 0].Text) < 10)
                {
                    strError = "GST Details - Enter valid GST no in row No. " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 6;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprGST";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Nature of business
            bool bln44AD = false;
            // These flags record which presumptive sections appear in the nature-of-business grid.
            // They are compared after the loop with the 44AD and 44ADA totals and with the 44AE
            // rows.
            bool bln44ADA = false;
            bool bln44AE = false;
            for (int intRow = 0, loopTo17 = checked(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo17; intRow = checked(intRow + 1))
            {
                // A business code of two characters or fewer is treated as not chosen, which
                // includes a blank cell.
                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[intRow, 0].Text) <= 2)
                {
                    strError = "Select Nature of Business Code in row No. " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[intRow, 1].Text, "", false) == 0)
                {
                    strError = "Name of Business in row no " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[intRow, 3].Text, "", false) == 0)
                {
                    strError = "Nature of Business- select section code in row no " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Strings.Len(sprNatureOfBusiness_Sheet1.Cells[intRow, 2].Text) > 75)
                {
                    strError = "Enter Description upto 75 Character in Nature of Business row no " + checked(intRow + 1).ToString();
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The else-if means one row sets at most one flag, matched exactly on column 3.
                if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[intRow, 3].Text, "44AD", false) == 0)
                {
                    bln44AD = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[intRow, 3].Text, "44ADA", false) == 0)
                {
                    bln44ADA = true;
                }
                else if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[intRow, 3].Text, "44AE", false) == 0)
                {
                    bln44AE = true;
                }
            }

            // A positive 44AD total or 44ADA receipts with no matching code row each give an
            // entry.
            if (Conversion.Val(txtTotal44AD.Text) > 0d & !bln44AD)
            {
                strError = "Business Income 44AD is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtGTO44ADA.Text) > 0d & !bln44ADA)
            {
                strError = "Business Income 44ADA is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Any non-empty 44AE vehicle row requires a 44AE code row.
            if (spr44AE_Sheet1.NonEmptyRowCount > 0 & !bln44AE)
            {
                strError = "Business Income 44AE is available but Nature of business code not selected.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 7;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprNatureOfBusiness";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Tax payments
            for (int intRow = 0, loopTo18 = checked(sprTaxPayment_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo18; intRow = checked(intRow + 1))
            {
                // The BSR code is trimmed and must have at least 7 characters. A blank cell fails
                // both tests but still gives one entry.
                if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[intRow, 1].Text, "", false) == 0 | Strings.Len(Strings.Trim(sprTaxPayment_Sheet1.Cells[intRow, 1].Text)) < 7)
                {
                    strError = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + Conversions.ToString(checked(intRow + 1)) + " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // The deposit date must parse. The range checks below run only when it does.
                if (!Information.IsDate(sprTaxPayment_Sheet1.Cells[intRow, 2].Text))
                {
                    strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(checked(intRow + 1)) + " of Schedule IT. If not applicable leave the Table blank no need to give zero";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Information.IsDate(sprTaxPayment_Sheet1.Cells[intRow, 2].Text))
                {
                    // Both sides go through Conversions.ToDate, which reads text with the current
                    // culture, so the fixed literal here is read under the same rules as the grid
                    // text. Advance tax dated after the cut-off fires. SA tax dated before it
                    // fires, and the same day passes both.
                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[intRow, 0].Text, "Advance Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[intRow, 2].Text.ToString()), Conversions.ToDate("31/03/2026")) > 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(checked(intRow + 1)) + " of Schedule IT.Adv Tax date of deposit should be between 01/04/2025 and 31/03/2026.";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }

                    if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[intRow, 0].Text, "SA Tax", false) == 0 & DateTime.Compare(Conversions.ToDate(sprTaxPayment_Sheet1.Cells[intRow, 2].Text.ToString()), Conversions.ToDate("31/03/2026")) < 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(checked(intRow + 1)) + " of Schedule IT. SA Tax date of deposit should be after 31/03/2026 for A.Y 2026-27";
                        sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                        sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTaxPayment";
                        WriteErrorFile(intCurRow, strError);
                        intCurRow = intCurRow + 1;
                    }
                }

                // The challan serial must be present and at most 5 characters long.
                if (Operators.CompareString(sprTaxPayment_Sheet1.Cells[intRow, 3].Text, "", false) == 0 | sprTaxPayment_Sheet1.Cells[intRow, 3].Text.Length > 5)
                {
                    strError = "Tax Payments-Row(" + checked(intRow + 1).ToString() + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTaxPayment";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // TDS on salary
            for (int intRow = 0, loopTo19 = checked(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo19; intRow = checked(intRow + 1))
            {
                // Each salary TDS row needs the employer's TAN in column 0 and the employer's name
                // in column 1.
                if (Operators.CompareString(sprTDSOnSalary_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  --  TAN of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTDSOnSalary_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  --  Name of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnSalary";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // TDS other than salary
            for (int intRow = 0, loopTo20 = checked(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo20; intRow = checked(intRow + 1))
            {
                if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "TDS Other than Salary-Row(" + checked(intRow + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A positive column 2 amount with a column 1 year that parses to zero asks for the
                // financial year.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 2].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 1].Value)) == 0d)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 6].Text, "", false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  select Income head.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 8].Text, "", false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  select Section code.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A negative gross amount in column 5 fires. Zero and blank pass.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 5].Value)) < 0d)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  Gross Amount Negative not alllowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Sums the column 5 gross amounts of rows whose income head reads exactly "from Exempt
            // Income". The sum must not exceed the exempt income box. Example: 60,000 of such TDS
            // gross against 50,000 exempt income fires.
            double dblTDSExemptGross = 0;
            for (int intRow = 0, loopTo21 = checked(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo21; intRow = checked(intRow + 1))
            {
                if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 6].Text, "from Exempt Income", false) == 0)
                {
                    dblTDSExemptGross += Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[intRow, 5].Value));
                }
            }

            if (dblTDSExemptGross > Conversion.Val(txtExemptOth.Text))
            {
                strError = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDSOnOthThanSal";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // TDS 26QC
            for (int intRow = 0, loopTo22 = checked(sprTDS26QC_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo22; intRow = checked(intRow + 1))
            {
                // The 26QC grid keeps its columns one place to the right of the other-TDS grid:
                // year in 2, amount in 3, gross in 6, income head in 7, section in 9.
                if (Operators.CompareString(sprTDS26QC_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "TDS Other than Salary-Row(" + checked(intRow + 1).ToString() + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[intRow, 3].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[intRow, 2].Value)) == 0d)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  --  Enter Financial Year in which TDS deducted.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTDS26QC_Sheet1.Cells[intRow, 7].Text, "", false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  select Income head.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[intRow, 6].Value)) < 0d)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  ross Amount Negative not allowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTDS26QC_Sheet1.Cells[intRow, 9].Text, "", false) == 0)
                {
                    strError = "TDS-Row(" + checked(intRow + 1).ToString() + ")  select Section code.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // TCS
            for (int intRow = 0, loopTo23 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo23; intRow = checked(intRow + 1))
            {
                // Each TCS row needs the collector's TAN and name.
                if (Operators.CompareString(sprTCS_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "TCS - Row(" + checked(intRow + 1).ToString() + ")  --  TAN of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(sprTCS_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "TCS - Row(" + checked(intRow + 1).ToString() + ")  --  Name of Collector should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // 80G 100% without qualifying limit
            for (int intRow = 0, loopTo24 = checked(spr80GA_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo24; intRow = checked(intRow + 1))
            {
                // These cash tests loop over the 80GA rows but also read column 7 of the 80GB,
                // 80GC and 80GD grids at the same index. The other three are therefore tested only
                // for as many rows as 80GA has. A value above 2000 fires, and exactly 2000 passes.
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[intRow, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[intRow, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[intRow, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[intRow, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // Each 80GA row must fill name, address, city, state, PIN and PAN in columns 0 to
                // 5. Every blank column adds its own entry. The state entry carries code 8 where
                // the others carry 9.
                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 2].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 3].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 8;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 4].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 5].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                // A donee PAN equal to the verification PAN fires. When both are blank,
                // CompareString treats them as equal, so a row with no PAN gets this entry as well
                // as the blank-PAN entry.
                if (Operators.CompareString(spr80GA_Sheet1.Cells[intRow, 5].Text, txtVerificationPAN.Text, false) == 0)
                {
                    strError = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // 80G 50% without qualifying limit
            for (int intRow = 0, loopTo25 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo25; intRow = checked(intRow + 1))
            {
                // Same six required columns and PAN comparison for the 80GB grid, looped over its
                // own rows.
                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 2].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 3].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 4].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 5].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GB_Sheet1.Cells[intRow, 5].Text, txtVerificationPAN.Text, false) == 0)
                {
                    strError = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // 80G 100% subject to qualifying limit
            for (int intRow = 0, loopTo26 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo26; intRow = checked(intRow + 1))
            {
                // Same required columns and PAN comparison for the 80GC grid.
                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 2].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 3].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 4].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 5].Text, string.Empty, false) == 0)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GC_Sheet1.Cells[intRow, 5].Text, txtVerificationPAN.Text, false) == 0)
                {
                    strError = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // 80G 50% subject to qualifying limit
            for (int intRow = 0, loopTo27 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo27; intRow = checked(intRow + 1))
            {
                // Same required columns and PAN comparison for the 80GD grid.
                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 0].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 1].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction subject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 2].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction subject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 3].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction subject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 4].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction subject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 5].Text, string.Empty, false) == 0)
                {
                    strError = "80G-50% deduction subject to qualifying limit Row(" + checked(intRow + 1).ToString() + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }

                if (Operators.CompareString(spr80GD_Sheet1.Cells[intRow, 5].Text, txtVerificationPAN.Text, false) == 0)
                {
                    strError = "Donee PAN should not be same as verification PAN";
                    sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 9;
                    sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intCurRow, strError);
                    intCurRow = intCurRow + 1;
                }
            }

            // Tax computation
            if (Conversion.Val(txtTotalIncome.Text) == 0d & Conversion.Val(txtTaxPayableIncome.Text) > 0d)
            {
                // Flags tax computed on a positive tax-payable income while the total income box
                // parses to zero.
                strError = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtTaxPayable.Text) > 0d)
            {
                // Any positive tax payable is added as an entry, like every other check.
                strError = "Tax Payable is available.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 4;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTaxPayable";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Presumptive income
            if (Math.Round((Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text)) * 0.08) > Conversion.Val(txtGTO8Per.Text))
            {
                // The 44AD floor is 8% of non-account plus cash turnover, rounded with
                // Math.Round's default, which rounds halves to even. Example: 1,000,000 gives
                // 80,000, so a declared 75,000 fires.
                strError = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGrossInc44AD";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Math.Round(Conversion.Val(txtGTOaccount.Text) * 0.06) > Conversion.Val(txtGTO6Per.Text))
            {
                // The 6% floor on account-payee receipts works the same way. Example: 500,000
                // gives 30,000, so 29,000 fires.
                strError = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGTO6Per";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5) > Conversion.Val(txt44ADA.Text))
            {
                // The 44ADA floor is half the receipts, rounded half to even. Example: 1,000,001
                // gives 500,000.5, which rounds to 500,000, so a declared 500,000 passes.
                strError = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txt44ADA";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTOCash.Text) < Conversion.Val(txtGTO8Per.Text))
            {
                // The upper bounds check that declared 44AD income does not exceed its own
                // turnover figures. The 8% and 6% parts are checked separately, with the same
                // message.
                strError = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGTO8Per";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtGTOaccount.Text) < Conversion.Val(txtGTO6Per.Text))
            {
                strError = "Income u/s 44AD is more than the Gross Receipts.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGTO6Per";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtGTO44AD.Text) > 2e+07 & Conversion.Val(txtGTOCash.Text) > Conversion.Val(txtGTO44AD.Text) * 0.05)
            {
                // 2e+07 is 20,000,000. Receipts above that with cash above 5% of them fire.
                // Example: 25,000,000 receipts with 1,500,000 cash exceeds 1,250,000 and fires.
                strError = "If Gross Receipts u/s 44AD are more than Rs.2 Crore and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGTO44AD";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtGTO44ADA.Text) > 5e+06 & Conversion.Val(txtGTO44ADACash.Text) > Conversion.Val(txtGTO44ADA.Text) * 0.05)
            {
                // 5e+06 is 5,000,000. Cash receipts above 5% of the 44ADA receipts then fire.
                strError = "If Gross Receipts u/s 44ADA are more than Rs.5000000 and cash receipts are more than 5% of total receipts, it is mandatory to have a tax audit under 44AB. So, ITR 3/ ITR 5 are applicable";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 5;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGTO44ADA";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (!blnNewTaxRegime && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtHousePropIncome.Text) + Conversion.Val(txtOtherIncom.Text) + Conversion.Val(txtLTCG112A.Text))
            {
                // Only under the old regime, the gross total must equal salary plus business plus
                // house property plus other sources plus 112A gains, compared exactly as parsed
                // doubles.
                strError = "Total of Business+ Salary+House Propery+Other Sources+LTCG 112A should be equal to Gross Salary";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 1;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtGrossTotIncomeIncLTCG112A";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            if (Conversion.Val(txtTCSPaid.Text) != Conversion.Val(txtTCSTotAmtClaimed.Text))
            {
                // Repeats the earlier TCS comparison with a different message and control tag.
                strError = "TCS Claimed should be equal to Schedule TCS.";
                sprValidation_Sheet1.Cells[intCurRow, 0].Tag = 3;
                sprValidation_Sheet1.Cells[intCurRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intCurRow, strError);
                intCurRow = intCurRow + 1;
            }

            // Showing Validation Error
            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
                blnTxError = false;
            // blnTxError is cleared whenever the validation grid reports any non-empty row. Four
            // outcomes follow. No error with button 0 reports success and runs ComputationDetails.
            // An error with button 1 reports failure and switches tabs. No error with button 1
            // runs the generated-file path. An error with button 0 falls through with no message.
            if (blnTxError & intButton == 0)
            {
                // Success in the check-only run ends by refreshing the computation through
                // ComputationDetails.
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly);
                ComputationDetails();
            }
            else if (!blnTxError & intButton == 1)
            {
                // The file was already written to filePath before this method ran. This message
                // only reports that entries exist, and the tab control then jumps to the tab at
                // index 11.
                Interaction.MsgBox("Json File Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                TabControl1.SelectTab(11);
            }
            else if (blnTxError & intButton == 1)
            {
                // The title carries the assessment year held in TPITRMod1.strAY.
                MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
                var jsonValidation = new JsonValidationSW();
                // Passes the form number "4" and the generated file's path to
                // JsonValidationSW.ITRSelection, then refreshes the computation.
                jsonValidation.ITRSelection("4", filePath);
                ComputationDetails();
                // The closing message depends on the tax payable box. A positive value asks the
                // user to confirm the payment details. Otherwise a plain confirmation is shown.
                if (Conversion.Val(txtTaxPayable.Text) > 0d)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." + '\r' + "\nPlease confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
                }
                else
                {
                    Interaction.MsgBox("Json File Genarated is a Valid Json File." + '\r' + "\n It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
                }

                if (!blnNonAck)
                {
                    // When blnNonAck is false, calls the acknowledgement picture's click handler
                    // directly with null sender and arguments, so that handler must not use
                    // either.
                    PicNonEReturnAckno_Click(null, null);
                }
            }
        }
    }
}
