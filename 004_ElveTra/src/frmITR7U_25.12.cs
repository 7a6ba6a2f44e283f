/*
 * Builds a checklist of reminders for an income tax return form and shows it on the
 * computation-details form; a second, unrelated helper writes a line of text into the validation
 * grid. CheckMistakeinITR reads the current text boxes, combo boxes and FarPoint grid sheets of
 * this partial form class and changes none of them. It builds one string in a fixed order: up to
 * two mandatory-item warnings, a fixed header line, then advice chosen by the return section and
 * the exemption section. It finally replaces the label text with that string. WriteErrorFile puts
 * one text in column 0 of a chosen validation-grid row.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using System.Linq;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_25
    {
        /// <summary>
        /// Takes no input and returns nothing; its only effect is the label assignment at the end,
        /// so calling it again rebuilds the whole message from the form's current values.
        /// </summary>
        private void CheckMistakeinITR()
        {
            // Starts empty and is only ever appended to, so the order of the checks below is the
            // order of the lines the user reads.
            string strError = "";

            // Conversion.Val parses the leading numeric part of the text and gives 0 for blank or
            // non-numeric text, so an empty box counts as zero here. It also stops at a comma, so
            // "1,000" reads as 1 and passes this check.
            if (Conversion.Val(txtTotalContriFund.Text) == 0.0)
            {
                strError += "\r\nIt is mandatory to Fill Schedule VC (Voluntary Contributions ) \r\n";
            }
            // The & operators are the non-short-circuit boolean form, so all three conditions are
            // always evaluated. The warning appears only when the type is exactly "Original"
            // (case-sensitive binary compare), the return code text starts with "12-", and the
            // 234F fee box is zero or blank; for example Original, "12-…" and an empty fee box
            // adds the line.
            if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0.0)
            {
                strError += " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
            }
            // Appended unconditionally after the two mandatory checks. Those warnings therefore
            // always sit above this header, and everything added later sits below it.
            strError += " Avoid common mistakes mention below if available otherwise skip those.- \r\n\r\n";

            // The outer switch keys on the exact combo text. A value that matches none of the
            // three cases, including an empty one, leaves the message with only the lines built so
            // far.
            string SectionNumber = cboReturnFurnished.Text;
            // The ?? "" guard turns a null Text into the empty string, so the switch never sees
            // null and falls through to no case.
            switch (SectionNumber ?? "")
            {
                case "139-4A":
                    {
                        // CompareString with false as its last argument compares binary
                        // (case-sensitive), and it returns 0 only on a match. Any exemption text
                        // other than exactly "11:Section 11" adds this advice, including an empty
                        // selection.
                        if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", false) != 0)
                        {
                            strError += " #. If Return Furnished u/s 139-4A then exemption claimed u/s 11 Applicable.\r\n";
                        }
                        // The flag starts false and is only set, never cleared. A single matching
                        // row anywhere in the grid is enough to suppress the registration
                        // reminder.
                        bool ITADt12A = false;
                        // The loop runs from row 0 to NonEmptyRowCount - 1 and does not stop
                        // early. When the sheet has no data rows the bound is -1, the body never
                        // runs, and the flag stays false.
                        for (var IntS = 0; IntS <= sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1; IntS++)
                        {
                            // Only column 0 is tested, against the literal "12A/12AA" with a
                            // case-sensitive compare, so any other spelling of the entry does not
                            // count as a registration.
                            if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[IntS, 0].Text, "12A/12AA", false) == 0)
                            {
                                ITADt12A = true;
                            }
                        }
                        // Reached after the whole scan, so the message is added at most once
                        // however many rows the grid has.
                        if (ITADt12A == false)
                        {
                            strError += "#. Registration or Approval is required u/s 12/12AA and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                        }
                        // The | is the non-short-circuit boolean or: both boxes are parsed, and a
                        // zero or blank in either one adds the reminder. For example AI total 5000
                        // with an empty contribution box still triggers it.
                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                        {
                            strError += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                        }
                        // These two lines are added every time the 139-4A branch runs, whatever
                        // the form holds.
                        strError += "#. If Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                        // This line has no trailing line break, so whatever is appended after it
                        // runs on from the same line.
                        strError += "#. If Audit report is required to furnish Form 10B Along with return of income within the due date.";
                        break;
                    }

                // 139-4B advice depends wholly on the exemption combo. The inner switch has no
                // default, so any exemption text other than the two listed adds nothing in this
                // branch.
                case "139-4B":
                    {
                        // The null-guarded copy of the combo text is used only as the key of the
                        // inner switch.
                        string SecNo = cboSecExemptionClaimed.Text;
                        switch (SecNo ?? "")
                        {
                            // Case labels hold the full combo item text, both the code and its
                            // description. The combo items must match these literals exactly or
                            // the checks are silently skipped.
                            case "13A:Section 13A":
                                {
                                    // Only whether the other-law registration grid has any data
                                    // rows is checked; its contents are not read.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }
                                    // Always added for 13A; it has no line break, so the next line
                                    // runs on from it.
                                    strError += "#. Offer the contribution or income in schedule VC, HP, CG and OS.";
                                    // Val of a blank box is 0, so a blank box adds this reminder
                                    // just as an explicit 0 does.
                                    if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0.0)
                                    {
                                        strError += "#. If Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                                    }
                                    // Added unconditionally as the last line for 13A.
                                    strError += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                                    break;
                                }

                            // The same registration-grid emptiness test is used as in the 13A
                            // case.
                            case "13B:Section 13B":
                                {
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }
                                    // This advice line and the two at the end of the case are
                                    // added whenever 13B is selected.
                                    strError += "#. Offer the contribution in schedule VC and claim exemption in point 12b of schedule part BTI.";
                                    // Reads the same text box as the 13A case and adds its
                                    // reminder whenever that box is zero or blank.
                                    if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0.0)
                                    {
                                        strError += "#. Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                                    }
                                    strError += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                                    // Added unconditionally as the last line for 13B.
                                    strError += "#. Audit report is required to furnish Form 10BC to the Jurisdictional Commissioner within the due date.";
                                    break;
                                }
                        }

                        // Ends the outer 139-4B case after the inner switch has added its lines or
                        // none.
                        break;
                    }
                // 139-4C holds most of the rules; each exemption section has its own case in the
                // inner switch, and an empty selection is handled after that switch.
                case "139-4C":
                    {
                        // Declared once for the four 10(23C)(iv)/(v)/(vi)/(via) cases. Only one
                        // inner case runs per call, so each starts from false.
                        bool ITADt10_23C = false;
                        // Switches directly on the null-guarded combo text, so the labels below
                        // must equal the combo items exactly, with both code and description.
                        switch (cboSecExemptionClaimed.Text ?? "")
                        {
                            // Checks three things: a registration row for 10(23C)(iv) in the
                            // Income Tax Act grid, nonzero AI and VC totals, and then three fixed
                            // reminders.
                            case "23CIV:Section 10(23C)(iv)":
                                {
                                    {
                                        // Scans every counted row without breaking; one matching
                                        // row anywhere sets the flag.
                                        for (var IntS = 0; IntS <= sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // The cell text must equal "10(23C)(iv)" exactly. An
                                            // entry for another sub-clause, such as "10(23C)(v)",
                                            // does not satisfy this case.
                                            if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[IntS, 0].Text, "10(23C)(iv)", false) == 0)
                                            {
                                                ITADt10_23C = true;
                                            }
                                        }

                                        // Tested after the full scan, so the reminder appears once
                                        // at most.
                                        if (ITADt10_23C == false)
                                        {
                                            strError += "#. Registration or Approval is required u/s 10(23C)(iv) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                        }

                                        // Either total being zero or blank adds the VC/AI
                                        // reminder; both sides of | are always evaluated.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                                        }

                                        // The three lines from here to the break are added
                                        // unconditionally for this section. The last one has no
                                        // line break.
                                        strError += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        strError += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                                        break;
                                    }
                                }

                            // Same structure as the (iv) case, but the registration row must read
                            // "10(23C)(v)".
                            case "23CV:Section 10(23C)(v)":
                                {
                                    {
                                        // With an empty registration grid the loop body never runs
                                        // and the reminder below is always added.
                                        for (var IntS = 0; IntS <= sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Exact, case-sensitive match on column 0 only.
                                            if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[IntS, 0].Text, "10(23C)(v)", false) == 0)
                                            {
                                                ITADt10_23C = true;
                                            }
                                        }

                                        // The flag is still false here unless the scan found the
                                        // (v) entry.
                                        if (ITADt10_23C == false)
                                        {
                                            strError += "#. Registration or Approval is required u/s 10(23C)(v) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                        }

                                        // For example AI total 0 and contribution 12000 still adds
                                        // the reminder, because one zero is enough.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                                        }

                                        // These three closing reminders are unconditional for this
                                        // section.
                                        strError += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        strError += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                                        break;
                                    }
                                }

                            // Same structure again; the grid must hold a "10(23C)(vi)" row.
                            case "23CVI:Section 10(23C)(vi)":
                                {
                                    {
                                        // Every row is visited even after a match, which has no
                                        // effect on the result beyond setting the flag.
                                        for (var IntS = 0; IntS <= sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Only the first column of each row is compared.
                                            if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[IntS, 0].Text, "10(23C)(vi)", false) == 0)
                                            {
                                                ITADt10_23C = true;
                                            }
                                        }

                                        // Added once when no (vi) registration row was found.
                                        if (ITADt10_23C == false)
                                        {
                                            strError += "#. Registration or Approval is required u/s 10(23C)(vi) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                        }

                                        // Non-short-circuit or: a zero or blank in either total
                                        // adds the reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                                        }

                                        // Unconditional closing reminders for (vi).
                                        strError += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        strError += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                                        break;
                                    }
                                }

                            // Same structure; the grid must hold a "10(23C)(via)" row.
                            case "23CVIA:Section 10(23C)(via)":
                                {
                                    {
                                        // Scans rows 0 to NonEmptyRowCount - 1 of the Income Tax
                                        // Act registration grid.
                                        for (var IntS = 0; IntS <= sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // The compared literal is "10(23C)(via)", with a
                                            // case-sensitive compare.
                                            if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[IntS, 0].Text, "10(23C)(via)", false) == 0)
                                            {
                                                ITADt10_23C = true;
                                            }
                                        }

                                        // Reached after the scan; adds the registration reminder
                                        // when no row matched.
                                        if (ITADt10_23C == false)
                                        {
                                            strError += "#. Registration or Approval is required u/s 10(23C)(via)) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                        }

                                        // Either the AI or the VC total being zero or blank
                                        // triggers the reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                                        }

                                        // Unconditional closing reminders for (via).
                                        strError += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        strError += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                                        break;
                                    }
                                }

                            // The (iiiab) and (iiiac) cases work alike: they check the other-law
                            // registration grid, Schedule IE-3 rows, the exemption grid entries
                            // and the government grants box, then add a closing reminder.
                            case "23CIIIAB:Section 10(23C)(iiiab)":
                                {
                                    {
                                        // Only the emptiness of the other-law grid is tested, not
                                        // which law is entered.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Fires when the AI total is zero or blank or when the
                                        // IE-3 grid has no data rows; both parts are always
                                        // evaluated.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-3.\r\n";
                                        }

                                        // Local to this case block, so each case that declares it
                                        // starts false.
                                        bool IEId10_23C = false;
                                        // Looks through the 10(23C) exemption grid for a row
                                        // naming either (iiiac) or (iiiab).
                                        for (var IntS = 0; IntS <= sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Either sub-clause text in column 0 sets the flag, so
                                            // one such row satisfies both the (iiiab) and the
                                            // (iiiac) case.
                                            if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiab)", false) == 0)
                                            {
                                                IEId10_23C = true;
                                            }
                                        }

                                        if (IEId10_23C == false)
                                        {
                                            // Built with + rather than +=, with the selected combo
                                            // text inserted verbatim. For example
                                            // "23CIIIAB:Section 10(23C)(iiiab)" appears in the
                                            // message as it stands.
                                            strError = strError + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                        }

                                        // An empty IE-3 grid adds this line in addition to the
                                        // VC/IE-3 reminder above, so one empty grid yields two
                                        // messages.
                                        if (sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Gross receipts to be filled in Schedule IE-3.\r\n";
                                        }

                                        // Both conditions must hold: the grants box is zero or
                                        // blank and IE-3 is empty. A nonzero grant or any IE-3 row
                                        // suppresses it.
                                        if (Conversion.Val(txtGrantsReceivedFormGovt.Text) == 0.0 & sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3.\r\n";
                                        }

                                        // Unconditional closing reminder for (iiiab).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // Identical checks to the (iiiab) case; only the label differs.
                            case "23CIIIAC:Section 10(23C)(iiiac)":
                                {
                                    {
                                        // Adds the other-law registration reminder when that grid
                                        // has no data rows.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Zero AI total or an empty IE-3 grid adds this reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-3.\r\n";
                                        }

                                        // Starts false and is set by a row naming either (iiiac)
                                        // or (iiiab).
                                        bool IEId10_23C = false;
                                        // Scans the whole counted range of the 10(23C) exemption
                                        // grid.
                                        for (var IntS = 0; IntS <= sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Matches either sub-clause text exactly in column 0.
                                            if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiab)", false) == 0)
                                            {
                                                IEId10_23C = true;
                                            }
                                        }

                                        // The inserted combo text makes the message name the
                                        // selected section.
                                        if (IEId10_23C == false)
                                        {
                                            strError = strError + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                        }

                                        // Adds a second IE-3 line whenever that grid is empty.
                                        if (sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Gross receipts to be filled in Schedule IE-3.\r\n";
                                        }

                                        // Needs both a zero or blank grant and an empty IE-3 grid.
                                        if (Conversion.Val(txtGrantsReceivedFormGovt.Text) == 0.0 & sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3.\r\n";
                                        }

                                        // Unconditional closing reminder for (iiiac).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;

                                    }
                                }

                            // The (iiiad) and (iiiae) cases use Schedule IE-4 instead of IE-3 and
                            // add a gross-receipts total with a threshold test.
                            case "23CIIIAD:Section 10(23C)(iiiad)":
                                {
                                    {
                                        // Tests only whether the other-law registration grid has
                                        // any data rows.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // A zero or blank AI total or an empty IE-4 grid adds the
                                        // VC/IE-4 reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE4_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-4.\r\n";
                                        }

                                        // Accumulates column 8 of IE-4, the ninth column counted
                                        // from zero, over the rows whose value is nonzero.
                                        double TotGrsReceipts = 0.0;
                                        // Each row is handled on its own: a zero row adds a
                                        // message and a nonzero row adds to the total.
                                        for (var IntIE4 = 0; IntIE4 <= sprSchduleIE4_Sheet1.NonEmptyRowCount - 1; IntIE4++)
                                        {
                                            // A zero or non-numeric cell adds the gross-receipts
                                            // line once per such row, so two empty rows give the
                                            // line twice. Example: rows of 0, 6000000 and 5000000
                                            // give one message and a total of 11000000.
                                            if (Conversion.Val(sprSchduleIE4_Sheet1.Cells[IntIE4, 8].Value) == 0.0)
                                            {
                                                strError += "#. Gross receipts to be filled in Schedule IE-4.\r\n";
                                            }
                                            else
                                            {
                                                // Only nonzero values reach the sum; negatives are
                                                // added as they are and lower the total.
                                                TotGrsReceipts += Conversion.Val(sprSchduleIE4_Sheet1.Cells[IntIE4, 8].Value);
                                            }
                                        }

                                        // A strict greater-than: a total of exactly 10000001 does
                                        // not trigger, while 11000000 from the example above does.
                                        if (TotGrsReceipts > 10000001.0d)
                                        {
                                            strError += "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae).\r\n";
                                        }

                                        // Same exemption-grid check as in the IE-3 cases; (iiiac)
                                        // and (iiiab) entries are the ones accepted here too.
                                        bool IEId10_23C = false;
                                        for (var IntS = 0; IntS <= sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Column 0 is compared against the two literal texts;
                                            // any other text leaves the flag false.
                                            if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiab)", false) == 0)
                                            {
                                                IEId10_23C = true;
                                            }
                                        }

                                        // Names the selected combo text in the reminder when no
                                        // accepted row was found.
                                        if (IEId10_23C == false)
                                        {
                                            strError = strError + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                        }

                                        // Unconditional closing reminder for (iiiad).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // Identical checks to the (iiiad) case, including the IE-4 receipts
                            // total and threshold.
                            case "23CIIIAE:Section 10(23C)(iiiae)":
                                {
                                    {
                                        // Adds the other-law registration reminder when that grid
                                        // is empty.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Zero AI total or an empty IE-4 grid adds the reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE4_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-4.\r\n";
                                        }

                                        // Reset for this case; sums column 8 of the nonzero IE-4
                                        // rows.
                                        double TotGrsReceipts = 0.0;
                                        // With no IE-4 rows the loop never runs and the total
                                        // stays 0, below the threshold.
                                        for (var IntIE4 = 0; IntIE4 <= sprSchduleIE4_Sheet1.NonEmptyRowCount - 1; IntIE4++)
                                        {
                                            // Each zero or blank row adds one gross-receipts line.
                                            if (Conversion.Val(sprSchduleIE4_Sheet1.Cells[IntIE4, 8].Value) == 0.0)
                                            {
                                                strError += "#. Gross receipts to be filled in Schedule IE-4.\r\n";
                                            }
                                            else
                                            {
                                                // Nonzero values are summed for the threshold test
                                                // below.
                                                TotGrsReceipts += Conversion.Val(sprSchduleIE4_Sheet1.Cells[IntIE4, 8].Value);
                                            }
                                        }

                                        // The same strict comparison against 10000001 as in the
                                        // (iiiad) case.
                                        if (TotGrsReceipts > 10000001.0d)
                                        {
                                            strError += "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae).\r\n";
                                        }

                                        // Set by a row naming (iiiac) or (iiiab) in the 10(23C)
                                        // exemption grid.
                                        bool IEId10_23C = false;
                                        for (var IntS = 0; IntS <= sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1; IntS++)
                                        {
                                            // Exact, case-sensitive text match on column 0.
                                            if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[IntS, 0].Text, "10(23C)(iiiab)", false) == 0)
                                            {
                                                IEId10_23C = true;
                                            }
                                        }

                                        // Adds the exemption reminder with the selected section
                                        // text when no row matched.
                                        if (IEId10_23C == false)
                                        {
                                            strError = strError + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                        }

                                        // Unconditional closing reminder for (iiiae).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // This case and the ones that follow, up to 10(47), apply the same
                            // three checks: other-law registration, four income and contribution
                            // totals, and two exemption totals.
                            case "21:Section(10(21))":
                                {
                                    {
                                        // Adds the reminder when the other-law registration grid
                                        // has no data rows.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Four totals joined by non-short-circuit |: one zero or
                                        // blank box among them adds the reminder. For example AI
                                        // 1000, VC 2000, applied 0 and accumulation 500 still adds
                                        // it.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                        }

                                        // The & requires both exemption totals to be zero or
                                        // blank. A nonzero value in either one suppresses the
                                        // reminder.
                                        if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                        {
                                            strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                        }

                                        // Unconditional closing reminder for 10(21).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // Same checks as the 10(21) case.
                            case "22B:Section 10(22B)":
                                {
                                    {
                                        // Adds the reminder when the other-law grid is empty.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // One zero among the four totals is enough to add the
                                        // reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                        }

                                        // Added only when both exemption totals are zero or blank.
                                        if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                        {
                                            strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                        }

                                        // Unconditional closing reminder for 10(22B).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // Same checks as the 10(21) case.
                            case "23B:Section 10(23B)":
                                {
                                    {
                                        // Adds the reminder when the other-law grid is empty.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Any one of the four totals being zero adds the reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                        }

                                        // Both exemption totals must be zero for this line.
                                        if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                        {
                                            strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                        }

                                        // Unconditional closing reminder for 10(23B).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }

                            // Same checks as the 10(21) case.
                            case "23D:Section 10(23D)":
                                {
                                    {
                                        // Adds the reminder when the other-law grid is empty.
                                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                        {
                                            strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                        }

                                        // Any single zero or blank total among the four adds the
                                        // reminder.
                                        if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                        {
                                            strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                        }

                                        // Both exemption totals zero or blank adds the BTI
                                        // reminder.
                                        if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                        {
                                            strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                        }

                                        // Unconditional closing reminder for 10(23D).
                                        strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                        break;
                                    }
                                }
                            // Same checks as the 10(21) case, written without the extra inner
                            // braces.
                            case "23DA:Section 10(23DA)":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // Any one of the four totals being zero adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Both exemption totals must be zero or blank.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(23DA).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";

                                    // Ends this case; C# requires every case section to end in a
                                    // jump such as break.
                                    break;
                                }
                            // Same checks as the 10(21) case.
                            case "23EC:Section 10(23EC)":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // One zero among the four totals adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Both exemption totals zero or blank adds the BTI reminder.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(23EC).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";

                                    // Ends the case; without a break C# would not compile the
                                    // switch.
                                    break;
                                }


                            // Same checks as the 10(21) case.
                            case "23ED:Section 10(23ED)":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // Any single zero total among the four adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Requires both exemption totals to be zero or blank.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(23ED).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    // Ends this case of the inner switch.
                                    break;
                                }

                            // Same checks as the 10(21) case.
                            case "23EE:Section 10(23EE)":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // One zero among the four totals is enough.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Both exemption totals zero or blank adds the line.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(23EE).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    // Ends this case of the inner switch.
                                    break;
                                }


                            // Same checks as the 10(21) case.
                            case "29A:Section 10(29A)":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // Any zero total among the four adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Both exemption totals must be zero or blank.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(29A).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    // Ends this case of the inner switch.
                                    break;
                                }


                            // Same checks as the 10(21) case. The label must equal the combo item
                            // text exactly, as it stands.
                            case "26:Section(10(46))":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // One zero or blank total among the four adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Both exemption totals zero or blank adds the BTI reminder.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for this section.
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    // Ends this case of the inner switch.
                                    break;
                                }

                            // Same checks as the 10(21) case.
                            case "47:Section(10(47))":
                                {
                                    // Adds the reminder when the other-law grid is empty.
                                    if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                    }

                                    // Any one of the four totals being zero adds the reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Requires both exemption totals to be zero or blank.
                                    if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                    }

                                    // Unconditional closing reminder for 10(47).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    // Ends this case of the inner switch.
                                    break;
                                }


                            // Unlike the other sections above, this one reads the Income Tax Act
                            // registration grid and the 10(21) exemption grid. The label text must
                            // match the combo item exactly, including its doubled parenthesis.
                            case "23AAA:Section 10((23AAA)":
                                {
                                    // Only whether the Income Tax Act grid has any data rows is
                                    // tested; a row for any section suppresses the reminder.
                                    if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount == 0)
                                    {
                                        strError += "#. Registration or Approval is required u/s 10(23AAA) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                    }

                                    // Any one of the four totals being zero or blank adds the
                                    // reminder.
                                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                                    {
                                        strError += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                    }

                                    // Visits every counted row of the 10(21) exemption grid
                                    // without stopping early.
                                    for (var IntExmp = 0; IntExmp <= sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1; IntExmp++)
                                    {
                                        // Appends the point-8 line once for each row whose column
                                        // 0 reads exactly "10(23AAA)". Two such rows give it
                                        // twice, and no such row gives it not at all.
                                        if (Operators.CompareString(sprExmpIncomeUS1021_Sheet1.Cells[IntExmp, 0].Text, "10(23AAA)", false) == 0)
                                        {
                                            strError += "#. Enter the amount of exemption in point 8 of schedule part BTI.\r\n";
                                        }
                                    }

                                    // Tests only the 10(21) exemption total; a blank box counts as
                                    // zero.
                                    if (Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                                    {
                                        strError += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI.\r\n";
                                    }

                                    // Unconditional closing reminder for 10(23AAA).
                                    strError += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                    break;
                                }
                        }

                        // Runs after the inner switch. An empty exemption text matches none of its
                        // cases, so this line is the only 139-4C advice in that situation.
                        if (Operators.CompareString(cboSecExemptionClaimed.Text, "", false) == 0)
                        {
                            strError += " #. If Return Furnished u/s 139-4C then exemption claimed u/s 10 Applicable.\r\n";
                        }

                        // Ends the 139-4C case of the outer switch.
                        break;
                    }
            }

            // Overwrites the label on the other form with the whole string, so advice from any
            // earlier call is replaced, not added to.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strError;
        }
        /// <summary>
        /// Writes strText into column 0 of row IntRowNum of the validation sheet; the row index is
        /// zero-based.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {

            // The sheet keeps its current row count while that count is under 50. From 50 rows on,
            // each call adds exactly one row before writing. For example a count of 50 becomes 51,
            // so row index 50 exists.
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                // A local alias of the same sheet object, so the increment below changes the
                // validation sheet itself.
                FarPoint.Win.Spread.SheetView withBlock = sprValidation_Sheet1;
                // Grows the sheet by a single row per call; an index more than one past the old
                // end still falls outside the sheet.
                withBlock.RowCount += 1;
            }
            // Replaces any text already in that cell, so writing to a used row overwrites it.
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
