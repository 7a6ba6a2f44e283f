/*
 * Builds a list of advisory messages for a return form and shows it in a label on another form.
 * The checks depend on the return-furnished selection and the exemption-section selection. Each
 * check reads textboxes and FarPoint spreadsheet grids on this form, mostly treating a zero or
 * blank value, or an empty grid, as "not filled". The constructor attaches the form's event
 * handlers and creates empty DataTables and collections before the designer controls are built.
 * WriteErrorFile puts one message into a given row of the validation grid, adding a row first once
 * that grid already has 50 or more rows.
 */
using System;
using System.Collections;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using ArrayList = System.Collections.ArrayList;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        public frmITR7_24()
        {
            // Attaching the handlers only registers them: Load runs later, when the form is first
            // shown, so by then InitializeComponent below has finished.
            this.FormClosing += new FormClosingEventHandler(this.frmITR7_FormClosing);
            this.KeyDown += new KeyEventHandler(this.frmITR7_KeyDown);
            this.Load += new EventHandler(this.frmITR7_Load);
            // The cell type and every DataTable start out empty here, so no field is null when the
            // designer code or the Load handler later reads it.
            this.mcbBusinessCode = new MultiColumnComboBoxCellType();
            this.dtTaxDetails = new DataTable();
            this.dtAssesseeInfo = new DataTable();
            // intM and blnNonAck are set to 0 and false on each new instance of the form.
            this.intM = 0;
            this.blnNonAck = false;
            this.dtER_Expenses = new DataTable();
            this.dtER_OthInc = new DataTable();
            this.dtEC_CapitalExp = new DataTable();
            this.dtEC_OthInc = new DataTable();
            this.dtAI_OthInc = new DataTable();
            this.dtBS_OthRes = new DataTable();
            this.dtSTCG_LandDed = new DataTable();
            this.dtSTCG_Land = new DataTable();
            this.dtSTCG_2a = new DataTable();
            this.dtLTCG_2a = new DataTable();
            this.dtLTCG_10dDed = new DataTable();
            this.dtLTCG_2dDed = new DataTable();
            this.dtLTCG_DeemedInc = new DataTable();
            this.dtLTCG_Improve = new DataTable();
            this.dtLTCG_Land = new DataTable();
            this.dtLTCG_LandDed = new DataTable();
            this.dtSTCG_6FDed = new DataTable();
            this.dtSTCG_DeemedCG = new DataTable();
            this.dtBP_IncCredited = new DataTable();
            this.dtBP_Exempt = new DataTable();
            this.dtBP_Expendebited = new DataTable();
            this.ArrPartBT1AppItem = new ArrayList();
            // InitializeComponent runs last, after all the fields above already hold their empty
            // objects.
            this.InitializeComponent();
        }

        private void CheckMistakeinITR()
        {
            // text gathers every message in order, and the whole string is written to the label at
            // the end. It starts empty, so a selection that matches no branch still leaves the
            // header line and any messages from the first two checks.
            string text = "";
            // Conversion.Val reads only the leading numeric part of the text. Blank or non-numeric
            // text gives 0, so an empty box counts as unfilled, and "1,500" reads as 1 because Val
            // stops at the comma.
            bool flag = Conversion.Val(this.txtTotalContriFund.Text) == 0.0;
            if (flag)
            {
                // This message starts with a CRLF, so a blank line appears before it in the label.
                text += "\r\nIt is mandatory to Fill Schedule VC (Voluntary Contributions ) \r\n";
            }
            // The single & is not short-circuiting, so all three operands are evaluated. The check
            // fires only for return type "Original" with a return code starting "12-" and a zero
            // or blank 234F box. For example, "Original", "12-xyz" and an empty box add the
            // message, while "Revised" never does. CompareString with false compares
            // case-sensitively.
            bool flag2 = (Operators.CompareString(this.cboReturnType.Text, "Original", false) == 0) & this.cboReturnCode.Text.StartsWith("12-") & (Conversion.Val(this.txtInt234F.Text) == 0.0);
            if (flag2)
            {
                text += " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
            }
            // This header is appended every time, after the two checks above and before any
            // branch-specific messages.
            text += " Avoid common mistakes mention below if available otherwise skip those.- \r\n\r\n";
            // Only the exact values "139-4A", "139-4B" and "139-4C" lead to further checks. Any
            // other selection leaves text with just the lines built so far.
            string text2 = this.cboReturnFurnished.Text;
            if (Operators.CompareString(text2, "139-4A", false) == 0)
            {
                // The comparison is against the full display text, including its "11:" prefix, so
                // the combo text must match exactly.
                bool flag3 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "11:Section 11", false) != 0;
                if (flag3)
                {
                    text += " #. If Return Furnished u/s 139-4A then exemption claimed u/s 11 Applicable.\r\n";
                }
                bool flag4 = false;
                checked
                {
                    // The grid is scanned over rows 0 to NonEmptyRowCount-1. With no rows the
                    // bound is -1 and the loop body never runs, so flag4 stays false and the
                    // registration message is added. The checked block makes the short conversions
                    // throw OverflowException rather than wrap.
                    short num = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                    short num2 = 0;
                    while ((int)num2 <= (int)num)
                    {
                        // Only column 0 is compared, against the exact text "12A/12AA". The loop
                        // keeps scanning after a match, but the result is the same because flag4
                        // is only ever set to true.
                        bool flag5 = Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[(int)num2, 0].Text, "12A/12AA", false) == 0;
                        if (flag5)
                        {
                            flag4 = true;
                        }
                        num2 = (short)(num2 + 1);
                    }
                }
                bool flag6 = !flag4;
                if (flag6)
                {
                    text += "#. Registration or Approval is required u/s 12/12AA and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                }
                // The single | evaluates both sides, so either a zero AI total or a zero
                // contribution total adds the message.
                bool flag7 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (Conversion.Val(this.txtTotalContriFund.Text) == 0.0);
                if (flag7)
                {
                    text += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                }
                // These two lines are added for every 139-4A return, whatever the checks above
                // found.
                text += "#. If Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                text += "#. If Audit report is required to furnish Form 10B Along with return of income within the due date.";
            }
            else
            {
                bool flag8 = Operators.CompareString(text2, "139-4B", false) == 0;
                if (flag8)
                {
                    // flag9 is true when the selection is neither 13A nor 13B. Because of the
                    // !flag9 test, only those two selections add anything under 139-4B.
                    bool flag9 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "13A:Section 13A", false) != 0 && Operators.CompareString(this.cboSecExemptionClaimed.Text, "13B:Section 13B", false) != 0;
                    if (!flag9)
                    {
                        // An empty grid of registrations under other laws means no rows at all, so
                        // even one filled row suppresses this message.
                        bool flag10 = this.sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0;
                        if (flag10)
                        {
                            text += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                        }
                        bool flag11 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "13A:Section 13A", false) == 0;
                        if (flag11)
                        {
                            // This string and the next ones in this branch end without CRLF, so
                            // they appear joined on one line in the label.
                            text += "#. Offer the contribution or income in schedule VC, HP, CG and OS.";
                            // The 13A branch reads the txtIncChrgbleUS13A box and adds the point
                            // 12a message when it is zero or blank.
                            bool flag12 = Conversion.Val(this.txtIncChrgbleUS13A.Text) == 0.0;
                            if (flag12)
                            {
                                text += "#. If Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                            }
                            text += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                        }
                        else
                        {
                            bool flag13 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "13B:Section 13B", false) == 0;
                            if (flag13)
                            {
                                text += "#. Offer the contribution in schedule VC and claim exemption in point 12b of schedule part BTI.";
                                // The 13B branch also reads txtIncChrgbleUS13A for its point 12a
                                // message, then always adds the BP and Form 10BC lines.
                                bool flag14 = Conversion.Val(this.txtIncChrgbleUS13A.Text) == 0.0;
                                if (flag14)
                                {
                                    text += "#. Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                                }
                                text += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                                text += "#. Audit report is required to furnish Form 10BC to the Jurisdictional Commissioner within the due date.";
                            }
                        }
                    }
                }
                else
                {
                    bool flag15 = Operators.CompareString(text2, "139-4C", false) == 0;
                    if (flag15)
                    {
                        // flag16 is shared by the four searches below. Only one of the four inner
                        // if tests can match the combo text, so only one search runs per call.
                        bool flag16 = false;
                        string text3 = this.cboSecExemptionClaimed.Text;
                        // The switch matches the combo text exactly. A selection with no case
                        // label falls through to the empty-selection check after the switch.
                        switch (text3)
                        {
                            case "23CIV:Section 10(23C)(iv)":
                            case "23CV:Section 10(23C)(v)":
                            case "23CVI:Section 10(23C)(vi)":
                            case "23CVIA:Section 10(23C)(via)":
                            {
                                // Each inner block searches grid column 0 for the section text
                                // tied to the chosen value. For example, "23CV:Section 10(23C)(v)"
                                // searches for "10(23C)(v)", and a grid without that row adds the
                                // matching registration message.
                                bool flag17 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "23CIV:Section 10(23C)(iv)", false) == 0;
                                if (flag17)
                                {
                                    checked
                                    {
                                        short num4 = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                                        short num5 = 0;
                                        while ((int)num5 <= (int)num4)
                                        {
                                            bool flag18 = Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[(int)num5, 0].Text, "10(23C)(iv)", false) == 0;
                                            if (flag18)
                                            {
                                                flag16 = true;
                                            }
                                            num5 = (short)(num5 + 1);
                                        }
                                    }
                                    bool flag19 = !flag16;
                                    if (flag19)
                                    {
                                        text += "#. Registration or Approval is required u/s 10(23C)(iv) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                    }
                                }
                                bool flag20 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "23CV:Section 10(23C)(v)", false) == 0;
                                if (flag20)
                                {
                                    checked
                                    {
                                        short num6 = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                                        short num7 = 0;
                                        while ((int)num7 <= (int)num6)
                                        {
                                            bool flag21 = Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[(int)num7, 0].Text, "10(23C)(v)", false) == 0;
                                            if (flag21)
                                            {
                                                flag16 = true;
                                            }
                                            num7 = (short)(num7 + 1);
                                        }
                                    }
                                    bool flag22 = !flag16;
                                    if (flag22)
                                    {
                                        text += "#. Registration or Approval is required u/s 10(23C)(v) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                    }
                                }
                                bool flag23 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "23CVI:Section 10(23C)(vi)", false) == 0;
                                if (flag23)
                                {
                                    checked
                                    {
                                        short num8 = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                                        short num9 = 0;
                                        while ((int)num9 <= (int)num8)
                                        {
                                            bool flag24 = Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[(int)num9, 0].Text, "10(23C)(vi)", false) == 0;
                                            if (flag24)
                                            {
                                                flag16 = true;
                                            }
                                            num9 = (short)(num9 + 1);
                                        }
                                    }
                                    bool flag25 = !flag16;
                                    if (flag25)
                                    {
                                        text += "#. Registration or Approval is required u/s 10(23C)(vi) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                    }
                                }
                                bool flag26 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "23CVIA:Section 10(23C)(via)", false) == 0;
                                if (flag26)
                                {
                                    checked
                                    {
                                        short num10 = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                                        short num11 = 0;
                                        while ((int)num11 <= (int)num10)
                                        {
                                            bool flag27 = Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[(int)num11, 0].Text, "10(23C)(via)", false) == 0;
                                            if (flag27)
                                            {
                                                flag16 = true;
                                            }
                                            num11 = (short)(num11 + 1);
                                        }
                                    }
                                    bool flag28 = !flag16;
                                    if (flag28)
                                    {
                                        text += "#. Registration or Approval is required u/s 10(23C)(via)) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                    }
                                }
                                // After the registration search, the VC and AI totals are checked
                                // for all four sub-sections. The final three lines are then added
                                // unconditionally.
                                bool flag29 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (Conversion.Val(this.txtTotalContriFund.Text) == 0.0);
                                if (flag29)
                                {
                                    text += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                                }
                                text += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                                text += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                text += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                                break;
                            }
                            case "23CIIIAB:Section 10(23C)(iiiab)":
                            case "23CIIIAC:Section 10(23C)(iiiac)":
                            {
                                bool flag30 = this.sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0;
                                if (flag30)
                                {
                                    text += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                }
                                // The message is added if the AI total is zero or the IE-3 grid
                                // has no rows; the | evaluates both sides.
                                bool flag31 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (this.sprSchduleIE3_Sheet1.NonEmptyRowCount == 0);
                                if (flag31)
                                {
                                    text += "#. Offer the contribution and income in schedule VC and IE-3.\r\n";
                                }
                                bool flag32 = false;
                                checked
                                {
                                    short num12 = (short)(this.sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
                                    short num13 = 0;
                                    while ((int)num13 <= (int)num12)
                                    {
                                        // A row counts if column 0 holds either "10(23C)(iiiac)"
                                        // or "10(23C)(iiiab)", whichever of the two was selected.
                                        bool flag33 = Operators.CompareString(this.sprExmptIncomeUS1023C_Sheet1.Cells[(int)num13, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(this.sprExmptIncomeUS1023C_Sheet1.Cells[(int)num13, 0].Text, "10(23C)(iiiab)", false) == 0;
                                        if (flag33)
                                        {
                                            flag32 = true;
                                        }
                                        num13 = (short)(num13 + 1);
                                    }
                                }
                                bool flag34 = !flag32;
                                if (flag34)
                                {
                                    // The combo's full display text, prefix included, is placed
                                    // into the message verbatim.
                                    text = text + "#. Assessee claiming exemption u/s " + this.cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                }
                                bool flag35 = this.sprSchduleIE3_Sheet1.NonEmptyRowCount == 0;
                                if (flag35)
                                {
                                    text += "#. Gross receipts to be filled in Schedule IE-3.\r\n";
                                }
                                // Both conditions must hold: a zero or blank grants box and an
                                // empty IE-3 grid.
                                bool flag36 = (Conversion.Val(this.txtGrantsReceivedFormGovt.Text) == 0.0) & (this.sprSchduleIE3_Sheet1.NonEmptyRowCount == 0);
                                if (flag36)
                                {
                                    text += "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3.\r\n";
                                }
                                text += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                break;
                            }
                            case "23CIIIAD:Section 10(23C)(iiiad)":
                            case "23CIIIAE:Section 10(23C)(iiiae)":
                            {
                                bool flag37 = this.sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0;
                                if (flag37)
                                {
                                    text += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                }
                                bool flag38 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (this.sprSchduleIE4_Sheet1.NonEmptyRowCount == 0);
                                if (flag38)
                                {
                                    text += "#. Offer the contribution and income in schedule VC and IE-4.\r\n";
                                }
                                double num14 = 0.0;
                                checked
                                {
                                    // Each IE-4 row's column 8 is either added to num14 or, if it
                                    // is zero or blank, triggers a message. For example, three
                                    // rows with 5000, blank and 0 give num14 = 5000 and add the
                                    // gross-receipts message twice, once per empty row.
                                    for (short num15 = (short)(this.sprSchduleIE4_Sheet1.NonEmptyRowCount - 1), num16 = 0; (int)num16 <= (int)num15; num16 = (short)(num16 + 1))
                                    {
                                        bool flag39 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchduleIE4_Sheet1.Cells[(int)num16, 8].Value)) == 0.0;
                                        if (flag39)
                                        {
                                            text += "#. Gross receipts to be filled in Schedule IE-4.\r\n";
                                        }
                                        else
                                        {
                                            num14 += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchduleIE4_Sheet1.Cells[(int)num16, 8].Value));
                                        }
                                    }
                                }
                                // The sum must be strictly above 10000001. A total of 10000001
                                // adds nothing, while 10000002 adds the message.
                                bool flag40 = num14 > 10000001.0;
                                if (flag40)
                                {
                                    text += "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae).\r\n";
                                }
                                bool flag41 = false;
                                checked
                                {
                                    short num17 = (short)(this.sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
                                    short num18 = 0;
                                    while ((int)num18 <= (int)num17)
                                    {
                                        // This is the same column 0 search for "10(23C)(iiiac)" or
                                        // "10(23C)(iiiab)" as in the previous case. It runs here
                                        // for the iiiad and iiiae selections and reads the 10(23C)
                                        // exemption grid.
                                        bool flag42 = Operators.CompareString(this.sprExmptIncomeUS1023C_Sheet1.Cells[(int)num18, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(this.sprExmptIncomeUS1023C_Sheet1.Cells[(int)num18, 0].Text, "10(23C)(iiiab)", false) == 0;
                                        if (flag42)
                                        {
                                            flag41 = true;
                                        }
                                        num18 = (short)(num18 + 1);
                                    }
                                }
                                bool flag43 = !flag41;
                                if (flag43)
                                {
                                    text = text + "#. Assessee claiming exemption u/s " + this.cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                                }
                                text += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                break;
                            }
                            case "21:Section(10(21))":
                            case "22B:Section 10(22B)":
                            case "23B:Section 10(23B)":
                            case "23D:Section 10(23D)":
                            case "23DA:Section 10(23DA)":
                            case "23EC:Section 10(23EC)":
                            case "23ED:Section 10(23ED)":
                            case "23EE:Section 10(23EE)":
                            case "29A:Section 10(29A)":
                            case "26:Section(10(46))":
                            case "47:Section(10(47))":
                            {
                                bool flag44 = this.sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0;
                                if (flag44)
                                {
                                    text += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                                }
                                // Any one of the four boxes being zero or blank is enough to add
                                // the VC and IE-1 message.
                                bool flag45 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (Conversion.Val(this.txtTotRcptVoluntaryContr.Text) == 0.0) | (Conversion.Val(this.txtAppIncTwrdsObjInstn.Text) == 0.0) | (Conversion.Val(this.txtAccmltnOfInc.Text) == 0.0);
                                if (flag45)
                                {
                                    text += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                }
                                // The point 8 and 9 message appears only when both exemption boxes
                                // are zero or blank.
                                bool flag46 = (Conversion.Val(this.txtExmptIncomeUS1023C.Text) == 0.0) & (Conversion.Val(this.txtExmpIncomeUS1021.Text) == 0.0);
                                if (flag46)
                                {
                                    text += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                                }
                                text += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                break;
                            }
                            // The case label must equal the combo text character for character,
                            // including the doubled opening parenthesis.
                            case "23AAA:Section 10((23AAA)":
                            {
                                // Here any row in the Income Tax Act registration grid suppresses
                                // the message. The grid's content is not searched.
                                bool flag47 = this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount == 0;
                                if (flag47)
                                {
                                    text += "#. Registration or Approval is required u/s 10(23AAA) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                }
                                bool flag48 = (Conversion.Val(this.txtSchAITotal.Text) == 0.0) | (Conversion.Val(this.txtTotRcptVoluntaryContr.Text) == 0.0) | (Conversion.Val(this.txtAppIncTwrdsObjInstn.Text) == 0.0) | (Conversion.Val(this.txtAccmltnOfInc.Text) == 0.0);
                                if (flag48)
                                {
                                    text += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                                }
                                checked
                                {
                                    short num19 = (short)(this.sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);
                                    short num20 = 0;
                                    while ((int)num20 <= (int)num19)
                                    {
                                        // The point 8 message is appended once for every row whose
                                        // column 0 is "10(23AAA)". Two such rows give two copies,
                                        // and no matching row gives none.
                                        bool flag49 = Operators.CompareString(this.sprExmpIncomeUS1021_Sheet1.Cells[(int)num20, 0].Text, "10(23AAA)", false) == 0;
                                        if (flag49)
                                        {
                                            text += "#. Enter the amount of exemption in point 8 of schedule part BTI.\r\n";
                                        }
                                        num20 = (short)(num20 + 1);
                                    }
                                }
                                // This check is separate from the row search above, so both the
                                // point 8 message and the point 8 and 9 message can appear in the
                                // same call.
                                bool flag50 = Conversion.Val(this.txtExmpIncomeUS1021.Text) == 0.0;
                                if (flag50)
                                {
                                    text += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI.\r\n";
                                }
                                text += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                                break;
                            }
                        }
                        // An empty selection matches no switch case, so under 139-4C it is caught
                        // only here, after the switch.
                        bool flag51 = Operators.CompareString(this.cboSecExemptionClaimed.Text, "", false) == 0;
                        if (flag51)
                        {
                            text += " #. If Return Furnished u/s 139-4C then exemption claimed u/s 10 Applicable.\r\n";
                        }
                    }
                }
            }
            // The label on the frmComputationDetails instance reached through My.MyProject.Forms
            // receives the whole string. Its earlier text is replaced, and this method does not
            // show that form.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = text;
        }

        /// <summary>
        /// Writes strText into column 0 of row IntRowNum, replacing any text already in that cell.
        /// Once the grid holds 50 or more rows, one row is added first. For example, with 50 rows
        /// and IntRowNum 50 the grid grows to 51 rows and row 50 is valid. With fewer than 50 rows
        /// no row is added, so IntRowNum must already be below RowCount.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            bool flag = this.sprValidation_Sheet1.RowCount >= 50;
            if (flag)
            {
                // The row count grows by exactly one per call, under checked arithmetic, however
                // far IntRowNum lies beyond the current last row.
                this.sprValidation_Sheet1.RowCount = checked(this.sprValidation_Sheet1.RowCount + 1);
            }
            this.sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
