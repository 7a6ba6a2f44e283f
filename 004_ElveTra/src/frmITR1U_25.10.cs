/*
 * Fills a Word template for the ITR1 return with what is on this form and saves the result as a
 * .docx under the application folder, then either passes that file to TPITRMod1.ConvertPDF or
 * opens it. PopulateITRSync does all of it in one pass: it stops early when the PAN box is empty,
 * otherwise loads the template with Syncfusion DocIO and walks it from top to bottom. Single
 * values go to named bookmarks, and each FarPoint sheet is copied row by row into a table chosen
 * by its position in the first section. Before the TDS table is written, four tax-credit sheets
 * are merged into sprPreviewTDS_Sheet1, so that sheet is rewritten on every run. Bookmark names
 * and table indexes in this code must match the template file, since nothing here looks them up
 * any other way.
 */
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR1U_25 : Form
    {
        /// <summary>
        /// Produces the printed return as a side effect and returns nothing; its outputs are the
        /// saved .docx, the optional PDF call or the opened document, and a rebuilt
        /// sprPreviewTDS_Sheet1. Values are read as they stand from controls and grid cells, mostly
        /// as display text, so what prints is what the user typed. The exceptions are the handful
        /// of totals and capital-gain figures passed through Conversion.Val, and the deduction
        /// amounts read from cell values. The order of the sections below follows the order of
        /// bookmarks and tables in the template.
        /// </summary>
        public void PopulateITRSync()
        {
            // Write cursor into sprPreviewTDS_Sheet1 while the four source sheets are merged; it
            // starts at 0 and moves down one row per copied row across all four loops, so each
            // sheet's rows land directly after the previous sheet's.
            short Row = 0;
            // The wait cursor is put back to the default on the early return just below and again
            // as the last step of the method, so both normal exits restore it.
            this.Cursor = Cursors.WaitCursor;
            // CompareString with false does a binary, case-sensitive comparison and returns 0 on
            // equality; VB string comparison treats a null string as equal to "", so an empty PAN
            // box ends the method before the template is opened. A PAN made only of spaces is not
            // equal to "" and passes this check.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                // MsgBox with OkOnly blocks until the user closes it, and only then is the cursor
                // reset and the method left, so no file is opened or written on this path.
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                this.Cursor = Cursors.Default;
                return;
            }
            // The template path carries no file extension, so FormatType.Docx is what tells DocIO
            // how to read it. All later edits happen to this in-memory document; the template on
            // disk is not changed, and nothing reaches disk until document.Save near the end.
            WordDocument document = new WordDocument(Application.StartupPath + @"\Report\ITR1-25", FormatType.Docx);
            // Every single-value write below is a MoveToBookmark followed by InsertText, and
            // InsertText acts on whichever bookmark was moved to last, so each pair must stay
            // together and in this order.
            BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(document);
            // One character format object is shared by every piece of inserted text, in bookmarks
            // and table cells alike, so changing its settings here restyles all filled-in values
            // at once.
            WCharacterFormat wCharFormat = new WCharacterFormat(document);
            wCharFormat.Bold = true;
            wCharFormat.FontSize = 9f;
            wCharFormat.FontName = "Times New Roman";
            // Builds the display name by adding the middle and last names only when their boxes
            // are not empty, each preceded by one space. First "A", middle "", last "B" gives "A
            // B"; first "A", middle "M", last "B" gives "A M B". An empty first name with a middle
            // name gives a leading space.
            string strName = txtFirstName.Text;
            if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
            {
                strName = strName + " " + txtMiddleName.Text;
            }

            if (Operators.CompareString(txtLastName.Text, "", false) != 0)
            {
                strName = strName + " " + txtLastName.Text;
            }

            // The footer bookmark gets the assembled name, a space and TPITRMod1.strAY, so the
            // year text comes from that shared module value rather than from a control on this
            // form.
            bookmarksNavigator.MoveToBookmark("FooterName");
            bookmarksNavigator.InsertText(strName + " " + TPITRMod1.strAY).ApplyCharacterFormat(wCharFormat);
            // The personal-information block below copies each control's Text into its bookmark
            // without trimming, formatting or validation; an empty box leaves its bookmark with
            // empty text inserted.
            bookmarksNavigator.MoveToBookmark("PIName");
            bookmarksNavigator.InsertText(strName).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIPAN");
            bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIFlat");
            bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIPremises");
            bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIRoad");
            bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIArea");
            bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PICity");
            bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIDOB");
            // mskDOB is inserted as its Text, so whatever the masked box reports as its text is
            // what prints; the value is not parsed as a date here.
            bookmarksNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIState");
            bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIPIN");
            bookmarksNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(wCharFormat);
            // Employer category is chosen by list position, not by item text: indexes 0 through 8
            // each tick one bookmark. With no selection SelectedIndex is -1, which matches no
            // branch, so no box is ticked; reordering the combo items would move the tick to a
            // different bookmark.
            if (cboEmployerCategory.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("PIGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("PISGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("PIPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 3)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersCG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 4)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersSG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 5)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 6)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersOTH");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 7)
            {
                bookmarksNavigator.MoveToBookmark("PIOther");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 8)
            {
                bookmarksNavigator.MoveToBookmark("PINA");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // Email and the first mobile number are copied as typed; the other mobile boxes on the
            // form, if any, are not read here.
            bookmarksNavigator.MoveToBookmark("PIEmail");
            bookmarksNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIMobNo");
            bookmarksNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(wCharFormat);
            string matchExpressionITRType;
            // The return-filing code is matched on the full display text of cboReturnCode, so the
            // strings in the cases below must equal the combo items character for character,
            // including spaces and punctuation.
            matchExpressionITRType = cboReturnCode.Text;

            // serialNo is set to 1 only so the switch has something to switch on; every case is
            // "var _ when ...", which matches any value, so the first case whose when-condition is
            // true runs and the value of serialNo plays no part. serialNo is reused later as the
            // row serial in the tables.
            int serialNo = 1;
            switch (serialNo)
            {
                // Each case compares the combo text with one fixed label; on a match one of
                // returncode1 to returncode9 gets the tick mark.
                case var _ when Operators.CompareString(matchExpressionITRType, "11-On or Before due date u/s 139(1)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode1");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "12-Belated u/s 139(4)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode2");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "13-In Response to Notice u/s 142(1)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode3");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "14-In Response to Notice u/s 148", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode4");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "15-Response to Notice u/s 153A", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode5");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "16-Response to Notice u/s 153C", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode6");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "17-Revised u/s 139(5)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode7");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionITRType, "18-Defective u/s 139(9)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode8");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                // If the combo text equals none of the nine labels, no case runs and no
                // return-code box is ticked; the rest of the document is still filled.
                case var _ when Operators.CompareString(matchExpressionITRType, "20-u/s 119(2)(b)", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("returncode9");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }
            }

            // The due-date combo text is printed as shown; it is not checked against the return
            // code chosen above.
            bookmarksNavigator.MoveToBookmark("ITRDueDate");
            bookmarksNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(wCharFormat);
            // Unlike the tick-box pairs, this bookmark always receives text: exactly "Yes" prints
            // "Yes", and anything else, including an empty combo or "yes" in lower case, prints
            // "No".
            bookmarksNavigator.MoveToBookmark("NewTaxRegimeOut");
            if (Operators.CompareString(cboNewregmOUT.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.InsertText("Yes").ApplyCharacterFormat(wCharFormat);
            }
            else
            {
                bookmarksNavigator.InsertText("No").ApplyCharacterFormat(wCharFormat);
            }

            // Yes/No pairs use two separate bookmarks, one per answer. The combo text must be
            // exactly "Yes" or "No"; any other text, including empty, ticks neither box.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (Operators.CompareString(cboSevenProvo.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139No");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // The amount bookmark is filled only on "Yes"; on "No" or any other text amount2 is
            // left as the template has it, even if txtTravelExpenses holds a value.
            if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                bookmarksNavigator.MoveToBookmark("amount2");
                bookmarksNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(wCharFormat);
            }
            else if (Operators.CompareString(cboTravelExpenses.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // Same pattern as the travel question: the tick goes to the Yes or No bookmark, and
            // txtElectric's amount is written to amount3 only when the answer is "Yes".
            if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                bookmarksNavigator.MoveToBookmark("amount3");
                bookmarksNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(wCharFormat);
            }
            else if (Operators.CompareString(cboElectric.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // This Yes/No answer is independent of the clause grid copied just after it; the grid
            // rows are written whether the answer is Yes, No or blank.
            if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (Operators.CompareString(cboclauseiv7provisio139i.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // Copies the clause grid into table 2. With NonEmptyRowCount of 0 the last index is -1
            // and the loop never runs; the table then stays as in the template.
            int clauseLastRow = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
            // The loop counters i and j are not declared in this method, so their values carry
            // over between the table loops; each loop sets them before use.
            for (i = 0; i <= clauseLastRow; i++)
            {
                j = i + 1;
                // Tables are taken by index within the first section, counting every table in
                // order, so inserting or removing a table earlier in the template shifts all of
                // these indexes.
                IWTable iWTable = document.Sections[0].Tables[2];
                // A row is added for every sheet row except the last, so the template's existing
                // row after the first is reused for one entry. With 3 sheet rows, two rows are
                // added and data is written to table rows 1, 2 and 3; row 0 is never touched.
                if (i < sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable.AddRow(true, true);
                }

                // AddParagraph appends a new paragraph to the cell rather than replacing its
                // content, so text already in a template cell stays above the inserted value.
                IWParagraph iWParagraph = ((WTextBody)iWTable[j, 0]).AddParagraph();
                // The printed serial is the sheet index plus one, so it always runs 1, 2, 3 in
                // table order regardless of what the grid itself holds.
                serialNo = i + 1;
                iWParagraph.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable[j, 1]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable[j, 2]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Acknowledgement number, original filing date, notice date and notice number are
            // printed as typed whatever return code was chosen; empty boxes simply give empty
            // text.
            bookmarksNavigator.MoveToBookmark("PIReceiptNo");
            bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn");
            bookmarksNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("DateOfResponce");
            bookmarksNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("NoticeNumber");
            bookmarksNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PIAadhaar");
            bookmarksNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("GrossSal");
            // Gross salary is computed here rather than read from a total box: Val of three salary
            // boxes added together. For "500000", "" and "20000" this gives 500000 + 0 + 20000 =
            // 520000, printed as "520000". Val reads only the leading number, so "1,20,000" counts
            // as 1.
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(wCharFormat);
            // The Sal17 bookmarks show the three parts that make up GrossSal, each as the raw text
            // of its box, so a part may print with commas while the sum above was taken from Val.
            bookmarksNavigator.MoveToBookmark("Sal17_1");
            bookmarksNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sal17_2");
            bookmarksNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(wCharFormat);
            // The two 89A salary boxes and the net salary box are copied as typed; txtSalNet is
            // not recalculated from the other salary figures here.
            bookmarksNavigator.MoveToBookmark("incomeundercontry89N");
            bookmarksNavigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("incomeunderothcontry89N");
            bookmarksNavigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("SalNet");
            bookmarksNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(wCharFormat);
            // Copies the allowance grid into table 4, writing rows from 1 down. This loop adds a
            // table row on every pass, including the last, so the table ends up one row longer
            // than in the clause-table pattern; with 2 sheet rows, 2 rows are added and rows 1 and
            // 2 are written.
            j = 0;
            int allowanceLastRow = sprSalAllowance_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= allowanceLastRow; i++)
            {
                j = i + 1;
                IWTable iWTable2 = document.Sections[0].Tables[4];
                iWTable2.AddRow(true, true);
                IWParagraph iWParagraph2 = ((WTextBody)iWTable2[j, 0]).AddParagraph();
                // Serial for the allowance row; a separate local is used here, so serialNo keeps
                // its earlier value during this loop.
                int allowanceSerial = i + 1;
                iWParagraph2.AppendText(allowanceSerial.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable2[j, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable2[j, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable2[j, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The allowance total comes from txtSalAllow, not from the grid rows just written, so
            // the two can differ if the box was not updated.
            bookmarksNavigator.MoveToBookmark("SalAllow");
            bookmarksNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("SalDed16");
            // Like GrossSal, the deduction total is the Val sum of the three deduction boxes:
            // "50000", "2400" and "" give 52400. The three parts are then printed separately, from
            // their raw text, at SalStdDed, SalEW and SalPT.
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("SalStdDed");
            bookmarksNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Salded89A");
            bookmarksNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("SalEW");
            bookmarksNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("SalPT");
            bookmarksNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(wCharFormat);
            // PartB1 takes the income-from-salary box; PartB2, PartB3, PartB4 and PartB5 below
            // follow the same pattern for the later income heads and totals.
            bookmarksNavigator.MoveToBookmark("PartB1");
            bookmarksNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(wCharFormat);
            // House-property type is chosen by list position: index 0, 1 or 2 ticks one of three
            // bookmarks, and no selection (-1) or any other index ticks none.
            if (cboHPType.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("chkLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboHPType.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("chkSelfOccupied");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }
            else if (cboHPType.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("chkDeemedLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
            }

            // Each house-property figure is copied from its own box; none are derived from the
            // others here, so the printed annual value, 30 percent amount and interest are
            // whatever the form shows.
            bookmarksNavigator.MoveToBookmark("HPGross");
            bookmarksNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HPLocal");
            bookmarksNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HPAnnual");
            bookmarksNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HP30");
            bookmarksNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HPInterest");
            bookmarksNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HPArrears");
            bookmarksNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PartB2");
            bookmarksNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(wCharFormat);
            // Copies the other-sources grid into table 6, from row 1 down, adding a table row on
            // every pass in the same way as the allowance table.
            j = 0;
            int lastRow = sprOS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 1;
                IWTable iWTable3 = document.Sections[0].Tables[6];
                iWTable3.AddRow(true, true);
                IWParagraph iWParagraph3 = ((WTextBody)iWTable3[j, 0]).AddParagraph();
                // Serial for the other-sources row; as with the allowance loop, a local is used
                // instead of serialNo.
                int incomeSerial = i + 1;
                iWParagraph3.AppendText(incomeSerial.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable3[j, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable3[j, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable3[j, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Other-sources total, the 57(iia) deduction and the 89A relief for this head come
            // from their boxes, not from the grid rows above.
            bookmarksNavigator.MoveToBookmark("PartB3");
            bookmarksNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Ded57iia");
            bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Ded89Aiia");
            bookmarksNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PartB4");
            bookmarksNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PartB5");
            bookmarksNavigator.InsertText(txtGrossTotalIncomeinLTCG112a.Text).ApplyCharacterFormat(wCharFormat);
            // Copies the exempt-income grid into table 10 starting at row 2 (j = i + 2), so rows 0
            // and 1 stay as in the template; a table row is added on every pass.
            j = 0;
            int exemptLastRow = sprExemptIncome_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= exemptLastRow; i++)
            {
                j = i + 2;
                IWTable iWTable4 = document.Sections[0].Tables[10];
                iWTable4.AddRow(true, true);
                IWParagraph iWParagraph4 = ((WTextBody)iWTable4[j, 0]).AddParagraph();
                int exemptSerial = i + 1;
                iWParagraph4.AppendText(exemptSerial.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable4[j, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable4[j, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable4[j, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The capital-gain figures go through Val and back to text, so an empty box prints "0"
            // instead of nothing, and a formatted entry is cut at the first non-numeric character:
            // "2,50,000" prints as "2".
            bookmarksNavigator.MoveToBookmark("CGSale");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtCGSale.Text))).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("CGCOA");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtCGCost.Text))).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("LTCG112A");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCG112A.Text))).ApplyCharacterFormat(wCharFormat);
            // lastIndex and firstIndex are reused by later loops; each use assigns them first, so
            // no value carries from one section to the next.
            int lastIndex;
            short firstIndex;
            // Schedule rows are written only when the sheet has data; with none, table 12 is left
            // as in the template.
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                lastIndex = sprSchBA_Sheet1.NonEmptyRowCount - 1;
                firstIndex = 0;
                short lastIndexShort = (short)lastIndex;
                // The row counter and its bound are short values cast from the int row count, so
                // this loop only covers row counts that fit in a short; within that range it runs
                // from 0 to the last non-empty row.
                for (short baRow = firstIndex; baRow <= lastIndexShort; baRow = (short)unchecked(baRow + 1))
                {
                    // Data starts at table row 2, and unlike most tables the serial goes in column
                    // 1, so column 0 of each written row receives nothing.
                    j = baRow + 2;
                    IWTable iWTable5 = document.Sections[0].Tables[12];
                    iWTable5.AddRow(true, true);
                    IWParagraph iWParagraph5 = ((WTextBody)iWTable5[j, 1]).AddParagraph();
                    serialNo = baRow + 1;
                    iWParagraph5.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable5[j, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[baRow, 0].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable5[j, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[baRow, 1].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable5[j, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[baRow, 2].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable5[j, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[baRow, 3].Text).ApplyCharacterFormat(wCharFormat);
                    // The sixth grid column (index 4) becomes a tick in table column 6 only when
                    // its text is exactly "Yes"; any other text leaves that cell empty.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[baRow, 4].Text, "Yes", false) == 0)
                    {
                        ((WTextBody)iWTable5[j, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(wCharFormat);
                    }
                }
            }

            // Copies the tax-payment grid into table 13 from row 3 down, adding a row each pass.
            // It reads grid columns 1 to 4 and skips column 0; the serial in table column 0 is
            // generated, not taken from the grid.
            j = 0;
            lastIndex = sprTxPayment_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastIndex; i++)
            {
                j = i + 3;
                IWTable iWTable6 = document.Sections[0].Tables[13];
                iWTable6.AddRow(true, true);
                IWParagraph iWParagraph6 = ((WTextBody)iWTable6[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph6.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable6[j, 1]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable6[j, 2]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable6[j, 3]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable6[j, 4]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Setting RowCount to 0 first drops whatever an earlier run left in the preview sheet;
            // the next line then sizes it to hold every row of the four source sheets.
            sprPreviewTDS_Sheet1.RowCount = 0;
            // Sized as the sum of the four non-empty counts. With 2 rows in sprTDS16AB, 1 in
            // sprTDS16A, 0 in sprTDS26QC and 1 in sprTCS, the preview gets 4 rows: 0 and 1 from
            // 16AB, 2 from 16A and 3 from TCS, in that fixed order.
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount;
            lastIndex = sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
            // sprTDS16AB fills preview columns 0, 1, 2 and 4, with its fourth column moved to
            // preview column 4, so preview column 3 and columns 5 and 6 are left empty for these
            // rows.
            for (i = 0; i <= lastIndex; i++)
            {
                sprPreviewTDS_Sheet1.Cells[(int)Row, 0].Text = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 1].Text = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 2].Text = sprTDS16AB_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 4].Text = sprTDS16AB_Sheet1.Cells[i, 3].Text;
                Row = (short)(Row + 1);
            }

            // sprTDS16A maps straight across, columns 0 to 6 into the same preview columns.
            lastIndex = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastIndex; i++)
            {
                sprPreviewTDS_Sheet1.Cells[(int)Row, 0].Text = sprTDS16A_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 1].Text = sprTDS16A_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 2].Text = sprTDS16A_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 3].Text = sprTDS16A_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 4].Text = sprTDS16A_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 5].Text = sprTDS16A_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 6].Text = sprTDS16A_Sheet1.Cells[i, 6].Text;
                Row = (short)(Row + 1);
            }

            // sprTDS26QC is shifted by one: its column 0 goes to preview column 0, then its
            // columns 2 to 7 go to preview columns 1 to 6, so its column 1 is not copied.
            lastIndex = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastIndex; i++)
            {
                sprPreviewTDS_Sheet1.Cells[(int)Row, 0].Text = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 1].Text = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 2].Text = sprTDS26QC_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 3].Text = sprTDS26QC_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 4].Text = sprTDS26QC_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 5].Text = sprTDS26QC_Sheet1.Cells[i, 6].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 6].Text = sprTDS26QC_Sheet1.Cells[i, 7].Text;
                Row = (short)(Row + 1);
            }

            // sprTCS maps its columns 0 to 5 straight across; preview column 6 stays empty for
            // these rows.
            lastIndex = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastIndex; i++)
            {
                sprPreviewTDS_Sheet1.Cells[(int)Row, 0].Text = sprTCS_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 1].Text = sprTCS_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 2].Text = sprTCS_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 3].Text = sprTCS_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 4].Text = sprTCS_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[(int)Row, 5].Text = sprTCS_Sheet1.Cells[i, 5].Text;
                Row = (short)(Row + 1);
            }

            j = 0;
            // Writes the merged preview rows into table 14 from row 3 down, one added table row
            // per pass. The loop bound is the preview's own non-empty count, so rows left fully
            // empty at the end of the merged block are not written.
            lastIndex = sprPreviewTDS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastIndex; i++)
            {
                j = i + 3;
                IWTable iWTable7 = document.Sections[0].Tables[14];
                iWTable7.AddRow(true, true);
                IWParagraph iWParagraph7 = ((WTextBody)iWTable7[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph7.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 1]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 2]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 3]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 4]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 5]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 6]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable7[j, 7]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The tax-computation bookmarks below take each figure from its box as shown; none of
            // these amounts is calculated in this method, so they are only as current as the
            // form's values.
            bookmarksNavigator.MoveToBookmark("TaxOnTotalIncome");
            bookmarksNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Rebate87A");
            bookmarksNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TaxAfterRebate");
            bookmarksNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("CessD3");
            bookmarksNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TotTaxAndCess");
            bookmarksNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Relief");
            bookmarksNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Int234A");
            bookmarksNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Int234B");
            bookmarksNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Int234C");
            bookmarksNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Fee234F");
            bookmarksNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TotTaxIntrest");
            bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TotTaxPaid");
            bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("AmountPayable");
            bookmarksNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(wCharFormat);
            // Both the payable amount and the refund are printed whatever their values, so when
            // one is zero or blank on the form the same appears in the document.
            bookmarksNavigator.MoveToBookmark("Refund");
            bookmarksNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(wCharFormat);
            // The accrual grid fills existing rows of table 15 from row 3 down and never adds
            // rows, so the template must already have enough rows for every accrual row; grid
            // column 0 is skipped and grid columns 1 to 5 go to table columns 1 to 5.
            if (sprOSAccruDtls_Sheet1.NonEmptyRowCount > 0)
            {
                lastIndex = sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1;
                firstIndex = 0;
                short lastIndexShort = (short)lastIndex;
                // Same short-typed loop as the schedule BA block, with the same range limit on the
                // row count.
                for (short accrualRow = firstIndex; accrualRow <= lastIndexShort; accrualRow = (short)unchecked(accrualRow + 1))
                {
                    j = accrualRow + 3;
                    IWTable iWTable8 = document.Sections[0].Tables[15];
                    ((WTextBody)iWTable8[j, 1]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[accrualRow, 1].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable8[j, 2]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[accrualRow, 2].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable8[j, 3]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[accrualRow, 3].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable8[j, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[accrualRow, 4].Text).ApplyCharacterFormat(wCharFormat);
                    ((WTextBody)iWTable8[j, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[accrualRow, 5].Text).ApplyCharacterFormat(wCharFormat);
                }
            }

            // Same pattern-switch idiom as the return code: serialNo is set to 1 only to drive the
            // switch, and the first when-condition that matches the self/family flag text picks
            // the bookmark.
            string matchExpressionSenior;
            matchExpressionSenior = cboSeniorCitizenFlag.Text;

            serialNo = 1;
            switch (serialNo)
            {
                // Three exact labels are recognised; any other text, including an empty combo,
                // ticks none of the three self/family boxes.
                case var _ when Operators.CompareString(matchExpressionSenior, "Yes", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1Y");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionSenior, "No", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1N");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionSenior, "Not claiming for Self/ Family", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1NotClaim");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }
            }

            // The parents' flag works the same way with its own three labels and bookmarks, and
            // the two choices are independent of each other.
            string matchExpressionParentSenior;
            matchExpressionParentSenior = cboParentsSeniorCitizenFlag.Text;
            serialNo = 1;
            switch (serialNo)
            {
                case var _ when Operators.CompareString(matchExpressionParentSenior, "Yes", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2Y");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionParentSenior, "No", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2N");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }

                case var _ when Operators.CompareString(matchExpressionParentSenior, "Not claiming for Parents", false) == 0:
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2NotClaim");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(wCharFormat);
                        break;
                    }
            }

            // Every 80D amount is copied as typed from its box; the eligible amount at Sch80D3 is
            // also taken from a box rather than summed from the parts here.
            bookmarksNavigator.MoveToBookmark("Sch80D1a");
            bookmarksNavigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1ai");
            bookmarksNavigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1b");
            bookmarksNavigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1bi");
            bookmarksNavigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D1biii");
            bookmarksNavigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2a");
            bookmarksNavigator.InsertText(txtParents.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2ai");
            bookmarksNavigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2b");
            bookmarksNavigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2bi");
            bookmarksNavigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D2biii");
            bookmarksNavigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80D3");
            bookmarksNavigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(wCharFormat);
            // Copies the first donation grid into table 18 from row 3 down, using the
            // add-all-but-last pattern. The serial goes in column 1, and column 2 joins grid
            // columns 0 to 4 with two spaces, so "A", "B", "C", "D", "E" prints as "A  B  C  D
            // E"; empty cells leave their separators in place.
            j = 0;
            lastRow = spr80GA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable9 = document.Sections[0].Tables[18];
                if (i < spr80GA_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable9.AddRow(true, true);
                }

                IWParagraph iWParagraph8 = ((WTextBody)iWTable9[j, 1]).AddParagraph();
                serialNo = i + 1;
                iWParagraph8.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 7]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable9[j, 8]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The four totals for this donation group come from their boxes, not from adding the
            // grid rows just written.
            bookmarksNavigator.MoveToBookmark("Sch80GATotal1");
            bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal2");
            bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal3");
            bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(wCharFormat);
            // Same layout as the table above, applied to the second donation grid and table 20:
            // rows from 3, serial in column 1, five joined cells in column 2, grid columns 5 to 10
            // in table columns 3 to 8.
            j = 0;
            lastRow = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable10 = document.Sections[0].Tables[20];
                if (i < spr80GB_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable10.AddRow(true, true);
                }

                IWParagraph iWParagraph9 = ((WTextBody)iWTable10[j, 1]).AddParagraph();
                serialNo = i + 1;
                iWParagraph9.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 7]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable10[j, 8]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(wCharFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal1");
            bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal2");
            bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(wCharFormat);
            // Third donation grid into table 22, with the same row start, column layout and
            // add-all-but-last row pattern as the two before it.
            j = 0;
            lastRow = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable11 = document.Sections[0].Tables[22];
                if (i < spr80GC_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable11.AddRow(true, true);
                }

                IWParagraph iWParagraph10 = ((WTextBody)iWTable11[j, 1]).AddParagraph();
                serialNo = i + 1;
                iWParagraph10.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 7]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable11[j, 8]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(wCharFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal1");
            bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal2");
            bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(wCharFormat);
            // Fourth donation grid into table 24, same layout again; this completes the four
            // per-group donation tables before the combined totals.
            j = 0;
            lastRow = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable12 = document.Sections[0].Tables[24];
                if (i < spr80GD_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable12.AddRow(true, true);
                }

                IWParagraph iWParagraph11 = ((WTextBody)iWTable12[j, 1]).AddParagraph();
                serialNo = i + 1;
                iWParagraph11.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 7]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable12[j, 8]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(wCharFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal1");
            bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal2");
            bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(wCharFormat);
            // The combined donation totals come from their own boxes; they are not summed from the
            // four group totals above.
            bookmarksNavigator.MoveToBookmark("Sch80GETotal1");
            bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal2");
            bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal3");
            bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal4");
            bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(wCharFormat);
            // Copies spr80GGA into table 27 from row 2 down, serial in column 1. Column 2 takes
            // grid column 0, column 3 joins grid columns 1 to 5 with two spaces, and columns 4 to
            // 8 then take grid columns 2 to 6, so grid columns 2 to 5 appear both inside the
            // joined text and in their own cells.
            j = 0;
            lastRow = spr80GGA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable13 = document.Sections[0].Tables[27];
                if (i < spr80GGA_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable13.AddRow(true, true);
                }

                IWParagraph iWParagraph12 = ((WTextBody)iWTable13[j, 1]).AddParagraph();
                serialNo = i + 1;
                iWParagraph12.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 2]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 3]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 4]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 5]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 6]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 7]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable13[j, 8]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Cash, other-mode, total and eligible amounts for this schedule are taken from their
            // boxes.
            bookmarksNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarksNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarksNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarksNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarksNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(wCharFormat);
            // Copies spr80GGC into table 29 starting at row 4 (j = i + 4), so rows 0 to 3 stay as
            // in the template; the serial returns to column 0 and grid columns 0 to 6 fill table
            // columns 1 to 7.
            j = 0;
            lastRow = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 4;
                IWTable iWTable14 = document.Sections[0].Tables[29];
                if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable14.AddRow(true, true);
                }

                IWParagraph iWParagraph13 = ((WTextBody)iWTable14[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph13.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable14[j, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The four amounts for this schedule come from their boxes, printed as typed.
            bookmarksNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarksNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarksNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarksNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarksNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(wCharFormat);
            // Copies spr80DD into table 31 from row 3 down, serial in column 0, grid columns 0 to
            // 7 into table columns 1 to 8, using the add-all-but-last pattern.
            j = 0;
            lastRow = spr80DD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable15 = document.Sections[0].Tables[31];
                if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable15.AddRow(true, true);
                }

                IWParagraph iWParagraph14 = ((WTextBody)iWTable15[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph14.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable15[j, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Copies spr80U into table 32 from row 3 down, serial in column 0, grid columns 0 to 4
            // into table columns 1 to 5.
            j = 0;
            lastRow = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable16 = document.Sections[0].Tables[32];
                if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable16.AddRow(true, true);
                }

                IWParagraph iWParagraph15 = ((WTextBody)iWTable16[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph15.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable16[j, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable16[j, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable16[j, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable16[j, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable16[j, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The HRA sheet is read at fixed positions, rows 0 to 8 of column 1, one per bookmark,
            // so its layout must keep those values in those exact cells; rows are not counted or
            // checked first.
            bookmarksNavigator.MoveToBookmark("HRAWP");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HRARecd");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HRARentPaid");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Salary171");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Bsalary");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("DearAllwnc");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Salary10per");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Salary4050per");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("HRAAllow");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(wCharFormat);
            // The remaining detail tables, 34 to 43, all use the add-all-but-last pattern with the
            // serial in column 0; they differ only in start row and column count. Here
            // spr80CDetails fills table 34 from row 2 with two data columns.
            j = 0;
            lastRow = spr80CDetails_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable17 = document.Sections[0].Tables[34];
                if (i < spr80CDetails_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable17.AddRow(true, true);
                }

                IWParagraph iWParagraph16 = ((WTextBody)iWTable17[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph16.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable17[j, 1]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable17[j, 2]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The four health-insurance grids fill tables 35, 36, 37 and 38 in turn, 1a, 1b, 2a
            // then 2b, each from row 2 with three data columns.
            j = 0;
            lastRow = spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable18 = document.Sections[0].Tables[35];
                if (i < spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable18.AddRow(true, true);
                }

                IWParagraph iWParagraph17 = ((WTextBody)iWTable18[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph17.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable18[j, 1]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable18[j, 2]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable18[j, 3]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Second health-insurance grid, same layout as the one above, into table 36.
            j = 0;
            lastRow = spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable19 = document.Sections[0].Tables[36];
                if (i < spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable19.AddRow(true, true);
                }

                IWParagraph iWParagraph18 = ((WTextBody)iWTable19[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph18.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable19[j, 1]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable19[j, 2]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable19[j, 3]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Third health-insurance grid, same layout, into table 37.
            j = 0;
            lastRow = spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable20 = document.Sections[0].Tables[37];
                if (i < spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable20.AddRow(true, true);
                }

                IWParagraph iWParagraph19 = ((WTextBody)iWTable20[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph19.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable20[j, 1]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable20[j, 2]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable20[j, 3]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Fourth health-insurance grid, same layout, into table 38.
            j = 0;
            lastRow = spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable21 = document.Sections[0].Tables[38];
                if (i < spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable21.AddRow(true, true);
                }

                IWParagraph iWParagraph20 = ((WTextBody)iWTable21[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph20.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable21[j, 1]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable21[j, 2]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable21[j, 3]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
            }

            // House-property interest rows go to table 39 from row 2, grid columns 0 to 6 into
            // table columns 1 to 7.
            j = 0;
            lastRow = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable22 = document.Sections[0].Tables[39];
                if (i < sprHPInterest_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable22.AddRow(true, true);
                }

                IWParagraph iWParagraph21 = ((WTextBody)iWTable22[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph21.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 1]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 2]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 3]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 4]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 5]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 6]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable22[j, 7]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // spr80E interest rows go to table 40 from row 2, with the same seven-column layout as
            // the house-property interest table.
            j = 0;
            lastRow = sprInt80E_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable23 = document.Sections[0].Tables[40];
                if (i < sprInt80E_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable23.AddRow(true, true);
                }

                IWParagraph iWParagraph22 = ((WTextBody)iWTable23[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph22.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 1]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 2]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 3]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 4]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 5]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 6]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable23[j, 7]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // sprInt80EE rows go to table 41 from row 2, again with seven data columns.
            j = 0;
            lastRow = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable24 = document.Sections[0].Tables[41];
                if (i < sprInt80EE_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable24.AddRow(true, true);
                }

                IWParagraph iWParagraph23 = ((WTextBody)iWTable24[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph23.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 1]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 2]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 3]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 4]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 5]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 6]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable24[j, 7]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // The stamp-value bookmark is filled from its box before the sprInt80EEA rows are
            // copied; it is not taken from that grid.
            bookmarksNavigator.MoveToBookmark("StampValue80EEA");
            bookmarksNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(wCharFormat);
            // sprInt80EEA starts one row lower than its neighbours, at row 3 (j = i + 3), with
            // seven data columns into table 42.
            j = 0;
            lastRow = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 3;
                IWTable iWTable25 = document.Sections[0].Tables[42];
                if (i < sprInt80EEA_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable25.AddRow(true, true);
                }

                IWParagraph iWParagraph24 = ((WTextBody)iWTable25[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph24.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 1]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 2]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 3]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 4]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 5]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 6]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable25[j, 7]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
            }

            // sprInt80EEB goes to table 43 from row 2 and carries one more column than the other
            // interest tables: grid columns 0 to 7 into table columns 1 to 8.
            j = 0;
            lastRow = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= lastRow; i++)
            {
                j = i + 2;
                IWTable iWTable26 = document.Sections[0].Tables[43];
                if (i < sprInt80EEB_Sheet1.NonEmptyRowCount - 1)
                {
                    iWTable26.AddRow(true, true);
                }

                IWParagraph iWParagraph25 = ((WTextBody)iWTable26[j, 0]).AddParagraph();
                serialNo = i + 1;
                iWParagraph25.AppendText(serialNo.ToString()).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 1]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 2]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 3]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 4]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 5]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 6]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 7]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(wCharFormat);
                ((WTextBody)iWTable26[j, 8]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(wCharFormat);
            }

            // Verification details are printed as typed. The PAN here comes from
            // txtVerificationPAN, a different box from txtPAN, so the two can differ.
            bookmarksNavigator.MoveToBookmark("VerFullName");
            bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("VerFatherName");
            bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PAN");
            bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("VerPlace");
            bookmarksNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("VerDate");
            bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("Capacity");
            bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(wCharFormat);
            // The three preparer fields are written whether or not they are filled; empty boxes
            // give empty text at their bookmarks.
            bookmarksNavigator.MoveToBookmark("TRPName");
            bookmarksNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TRPAmount");
            bookmarksNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("TRPNo");
            bookmarksNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(wCharFormat);
            // Each deduction row with a code in column 0 puts its amount at the bookmark named
            // after that code. Rows whose code cell is empty are skipped before any bookmark is
            // touched.
            int deductionLastRow = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            // checked makes the counter increment throw on overflow rather than wrap, unlike the
            // unchecked short counters used earlier.
            for (int deductionRow = 0; deductionRow <= deductionLastRow; deductionRow = checked(deductionRow + 1))
            {
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[deductionRow, 0].Text, "", false) == 0)
                {
                    continue;
                }

                string matchExpressionDeduction = "";
                // Maps the section code text to its bookmark name by exact, case-sensitive match;
                // for example "80CCDEmployeeOrSE" gives "PartC80CCD1" and "80CCDEmployer" gives
                // "PartC80CCD2". Most other codes map by adding "PartC" in front.
                switch (sprDeduction_Sheet1.Cells[deductionRow, 0].Text)
                {
                    case "80C":
                        {
                            matchExpressionDeduction = "PartC80C";
                            break;
                        }

                    case "80CCC":
                        {
                            matchExpressionDeduction = "PartC80CCC";
                            break;
                        }

                    case "80CCDEmployeeOrSE":
                        {
                            matchExpressionDeduction = "PartC80CCD1";
                            break;
                        }

                    case "80CCDEmployer":
                        {
                            matchExpressionDeduction = "PartC80CCD2";
                            break;
                        }

                    case "80CCD1B":
                        {
                            matchExpressionDeduction = "PartC80CCD1B";
                            break;
                        }

                    case "80DD":
                        {
                            matchExpressionDeduction = "PartC80DD";
                            break;
                        }

                    case "80DDB":
                        {
                            matchExpressionDeduction = "PartC80DDB";
                            break;
                        }

                    case "80E":
                        {
                            matchExpressionDeduction = "PartC80E";
                            break;
                        }

                    case "80EE":
                        {
                            matchExpressionDeduction = "PartC80EE";
                            break;
                        }

                    case "80G":
                        {
                            matchExpressionDeduction = "PartC80G";
                            break;
                        }

                    case "80GG":
                        {
                            matchExpressionDeduction = "PartC80GG";
                            break;
                        }

                    case "80GGA":
                        {
                            matchExpressionDeduction = "PartC80GGA";
                            break;
                        }

                    case "80GGC":
                        {
                            matchExpressionDeduction = "PartC80GGC";
                            break;
                        }

                    case "80TTA":
                        {
                            matchExpressionDeduction = "PartC80TTA";
                            break;
                        }

                    case "80TTB":
                        {
                            matchExpressionDeduction = "PartC80TTB";
                            break;
                        }

                    case "80U":
                        {
                            matchExpressionDeduction = "PartC80U";
                            break;
                        }

                    case "80EEA":
                        {
                            matchExpressionDeduction = "PartC80EEA";
                            break;
                        }

                    case "80EEB":
                        {
                            matchExpressionDeduction = "PartC80EEB";
                            break;
                        }

                    case "80D":
                        {
                            matchExpressionDeduction = "PartC80D";
                            break;
                        }
                }

                // The amount comes from grid column 2 through Val of the cell's Value, not its
                // Text, so a value of 1500.50 prints as "1500.5" with no thousands separators or
                // fixed decimals.
                bookmarksNavigator.MoveToBookmark(matchExpressionDeduction);
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(sprDeduction_Sheet1.Cells[deductionRow, 2].Value))).ApplyCharacterFormat(wCharFormat);
            }

            // Total deduction and total income come from their boxes, not from the per-section
            // amounts written in the loop above.
            bookmarksNavigator.MoveToBookmark("PartCTotalDeduction");
            bookmarksNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(wCharFormat);
            bookmarksNavigator.MoveToBookmark("PartCTotalIncome");
            bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(wCharFormat);
            // When the print-date box is ticked the footer gets a fixed label followed by the
            // current local date and time, formatted by the current culture's default ToString;
            // when it is not ticked the footer bookmark stays as in the template.
            if (chkprintdate.Checked)
            {
                bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                bookmarksNavigator.InsertText("Printed by GalreRen-" + DateAndTime.Now.ToString()).ApplyCharacterFormat(wCharFormat);
            }

            // The output name is the PAN text followed directly by "ITR1 AY " and the year text,
            // with no separator after the PAN, saved under ITRWord in the application folder. A
            // later run for the same PAN and year writes to the same path.
            document.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            // TPITRMod1.ConvertPDF is given the saved path without its ".docx" extension; when PDF
            // is not ticked the saved document is opened with Process.Start instead, so exactly
            // one of the two follows each save.
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }

            // Reached only after the save and the PDF or open step complete; if any earlier step
            // throws, the method leaves before this line, with nothing saved and the wait cursor
            // still set.
            this.Cursor = Cursors.Default;
        }
    }
}
