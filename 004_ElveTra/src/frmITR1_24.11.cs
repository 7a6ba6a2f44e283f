/*
 * Fills a Word template for the ITR-1 return from the form's text boxes, combo boxes and grid
 * sheets, then saves the result under the PAN and assessment year and either converts it to PDF or
 * opens it. PopulateITRSync loads the template with Syncfusion DocIO. One BookmarksNavigator
 * writes each single value by moving to a named bookmark and inserting text in one shared
 * character format. Grid sheets are copied row by row into template tables picked by their index
 * in the first section, and those tables grow with AddRow. The four TDS/TCS sheets are first
 * merged into one preview sheet, which then feeds a single table. The loop counters i and j are
 * not declared in the method and are reused by most of the table sections.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        /// <summary>
        /// Needs a non-empty PAN, because the PAN names the saved file; every other field may be
        /// blank and is written as it stands. The sections run in this order: personal details,
        /// return code and filing questions, salary, house property, other sources, tax payments,
        /// TDS/TCS, tax computation, exempt income, the BA schedule, accrual details, 80D, the four
        /// 80G parts, 80GGA, 80GGC, 80DD, 80U, verification, Part C deductions, footer, then save.
        /// </summary>
        public void PopulateITRSync()
        {
            // AreaCode is the next free row of sprPreviewTDS_Sheet1 while the four TDS/TCS sheets
            // are merged into it. It starts at 0 and is used only in that merge. Being a short, it
            // can count up to 32767 rows.
            short AreaCode = default;
            // The wait cursor stays on for the whole fill and save. It is set back to the default
            // only by the last statement of the method.
            this.Cursor = Cursors.WaitCursor;

            // `(x ?? "") == ("" ?? "")` reduces to comparing the PAN box text with the empty
            // string, so a null or blank PAN stops the method here, before the template is opened.
            // A PAN made only of spaces is not blank and passes this check.
            if ((txtPAN.Text ?? "") == (("") ?? ""))
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            // Opens the template from the Report folder under the program's startup directory. The
            // path has no extension, so the format is given explicitly as Docx. The document is
            // held in memory and saved to a different path at the end, so the template file is not
            // written to.
            var document = new WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\ITR1-24", FormatType.Docx);
            // One navigator serves the whole method. Every value needs its own MoveToBookmark
            // first, because InsertText writes at the bookmark the navigator last moved to.
            var bookmarkNavigator = new BookmarksNavigator(document);
            // This one format object, bold 9-point Times New Roman, is applied to every inserted
            // text, whether at a bookmark or in a table cell. Changing its font or size here
            // changes all of the output.
            var CharacterFormat = new WCharacterFormat(document);
            CharacterFormat.Bold = true;
            CharacterFormat.FontSize = 9;
            CharacterFormat.FontName = "Times New Roman";
            // The full name joins its parts with single spaces and skips an empty middle or last
            // name. For example, first "A", middle "" and last "C" give "A C". The first name is
            // taken as it is, even when blank.
            string Name = txtFirstName.Text;
            if ((txtMiddleName.Text ?? "") != (("") ?? ""))
                Name = Name + " " + txtMiddleName.Text;
            if ((txtLastName.Text ?? "") != (("") ?? ""))
                Name = Name + " " + txtLastName.Text;

            // The footer gets the name followed by one space and the assessment year from
            // TPITRMod1.strAY. The same name, without the year, goes to PIName below.
            bookmarkNavigator.MoveToBookmark("FooterName");
            bookmarkNavigator.InsertText(Name + " " + TPITRMod1.strAY).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIName");
            bookmarkNavigator.InsertText(Name).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIPAN");
            bookmarkNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIFlat");
            // The four address lines go to four separate bookmarks in text-box order. An empty box
            // inserts empty text, and the bookmark stays blank.
            bookmarkNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIPremises");
            bookmarkNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIRoad");
            bookmarkNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIArea");
            bookmarkNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PICity");
            bookmarkNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIDOB");
            // The date of birth is inserted exactly as the masked box displays it; it is not
            // parsed or reformatted here.
            bookmarkNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIState");
            bookmarkNavigator.InsertText(cboState.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIPIN");
            bookmarkNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(CharacterFormat);

            // SelectedIndex picks one of nine tick boxes, index 0 to 8, in the order of the
            // combo's items. Index -1 (nothing selected), or any index above 8, ticks none.
            // Reordering the combo items without reordering this chain would tick the wrong box.
            if (cboEmployerCategory.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("PIGovt");
                // √ is the tick mark used for every checkbox-style bookmark in this method. It is
                // inserted as text, so it takes the shared bold 9-point format.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 1)
            {
                bookmarkNavigator.MoveToBookmark("PISGovt");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 2)
            {
                bookmarkNavigator.MoveToBookmark("PIPSU");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 3)
            {
                bookmarkNavigator.MoveToBookmark("PIPensionersCG");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 4)
            {
                bookmarkNavigator.MoveToBookmark("PIPensionersSG");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 5)
            {
                bookmarkNavigator.MoveToBookmark("PIPensionersPSU");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 6)
            {
                bookmarkNavigator.MoveToBookmark("PIPensionersOTH");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 7)
            {
                bookmarkNavigator.MoveToBookmark("PIOther");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 8)
            {
                bookmarkNavigator.MoveToBookmark("PINA");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            // Email and mobile number are copied as typed. Only the first mobile number box is
            // used.
            bookmarkNavigator.MoveToBookmark("PIEmail");
            bookmarkNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIMobNo");
            bookmarkNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(CharacterFormat);

            // The return code is matched on the combo's full display text, so any change in the
            // wording, spacing or punctuation of an item makes it tick nothing. The bookmarks are
            // numbered by case position, not by code: the ninth case, code 20, goes to
            // returncode9.
            switch (cboReturnCode.Text ?? "")
            {
                case "11-On or Before due date u/s 139(1)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode1");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "12-Belated u/s 139(4)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode2");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "13-In Response to Notice u/s 142(1)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode3");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "14-In Response to Notice u/s 148":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode4");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "15-Response to Notice u/s 153A":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode5");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "16-Response to Notice u/s 153C":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode6");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "17-Revised u/s 139(5)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode7");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "18-Defective u/s 139(9)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode8");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "20-u/s 119(2)(b)":
                    {
                        bookmarkNavigator.MoveToBookmark("returncode9");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
            }

            // The due-date combo text is inserted as shown, with no date parsing.
            bookmarkNavigator.MoveToBookmark("ITRDueDate");
            bookmarkNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(CharacterFormat);
            // The navigator moves once, before the branch. Only the exact text "Yes" writes Yes;
            // anything else, blank included, writes No, so this bookmark is never left empty.
            bookmarkNavigator.MoveToBookmark("NewTaxRegimeOut");
            if ((cboNewregmOUT.Text ?? "") == (("Yes") ?? ""))
            {
                bookmarkNavigator.InsertText("Yes").ApplyCharacterFormat(CharacterFormat);
            }
            else
            {
                bookmarkNavigator.InsertText("No").ApplyCharacterFormat(CharacterFormat);
            }

            // Unlike the tax-regime flag, these Yes/No questions tick one of two separate
            // bookmarks. When the combo is blank or holds any other text, both stay empty.
            if ((cboSevenProvo.Text ?? "") == (("Yes") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if ((cboSevenProvo.Text ?? "") == (("No") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139No");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            // "Yes" also fills the amount bookmark from the matching text box. "No" only ticks, so
            // no amount is printed even if the box holds a value.
            if ((cboTravelExpenses.Text ?? "") == (("Yes") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("exceeding2lakhsYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookmarkNavigator.MoveToBookmark("amount2");
                bookmarkNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(CharacterFormat);
            }

            else if ((cboTravelExpenses.Text ?? "") == (("No") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("exceeding2lakhsNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            // Same Yes/No-with-amount pattern as the travel question, using the electricity combo,
            // its own two tick bookmarks and the amount3 bookmark.
            if ((cboElectric.Text ?? "") == (("Yes") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("exceeding1lakhsYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookmarkNavigator.MoveToBookmark("amount3");
                bookmarkNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(CharacterFormat);
            }
            else if ((cboElectric.Text ?? "") == (("No") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("exceeding1lakhsNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            if ((cboclauseiv7provisio139i.Text ?? "") == (("Yes") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if ((cboclauseiv7provisio139i.Text ?? "") == (("No") ?? ""))
            {
                bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            // Copies each row of the clause iv grid into Tables[2] as a serial number and two
            // cells. Data rows start at row 1. AddRow runs for every entry except the last, so
            // with 3 entries AddRow runs at i=0 and i=1 and rows 1, 2 and 3 are written. The
            // template must therefore already hold row 1. With no entries the loop does nothing
            // and the template rows stay unchanged.
            for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                // Tables are found by their index within the first section. Adding, removing or
                // reordering any table in the template shifts every index used in this method.
                IWTable table = document.Sections[0].Tables[2];
                if (i < (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
            }
            // The receipt number, original filing date and notice details are written whatever
            // return code was chosen; blank boxes give empty text.
            bookmarkNavigator.MoveToBookmark("PIReceiptNo");
            bookmarkNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("DateOfFilingOriReturn");
            bookmarkNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("DateOfResponce");
            bookmarkNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("NoticeNumber");
            bookmarkNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PIAadhaar");
            bookmarkNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("GrossSal");
            // Gross salary is the sum of three boxes read with Val, which reads the leading number
            // of each text and gives 0 for a blank box. For example, 500000, blank and 25000 give
            // "525000". The parts are then written separately to the Sal17 bookmarks.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sal17_1");
            // The Sal17 bookmarks do not follow the order of the sum above: Sal17_2 takes the
            // txtSalPer box and Sal17_3 takes the txtSalLieu box.
            bookmarkNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sal17_2");
            bookmarkNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sal17_3");
            bookmarkNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sal17_3");
            bookmarkNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("incomeundercontry89N");
            bookmarkNavigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("incomeunderothcontry89N");
            bookmarkNavigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("SalNet");
            // Net salary, like the other totals in this method, is taken as the text box shows it
            // and is not recomputed from the parts written here.
            bookmarkNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(CharacterFormat);
            // j is cleared before each table section, but every loop sets it again from i before
            // use, so the reset does not change which rows are written.
            j = 0;
            // Allowance rows go to Tables[4] from row 1, as a serial number and three cells.
            // AddRow runs for every entry, so n entries add n rows and write rows 1 to n; the
            // template needs only the rows above row 1. With 2 entries, rows 1 and 2 are written.
            for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                IWTable table = document.Sections[0].Tables[4];
                table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
            }

            bookmarkNavigator.MoveToBookmark("SalAllow");
            bookmarkNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("SalDed16");
            // Total section 16 deduction is the Val sum of three boxes, each also written on its
            // own line. For example, 50000, blank and 2500 give "52500".
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("SalStdDed");
            bookmarkNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Salded89A");
            bookmarkNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("SalEW");
            bookmarkNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("SalPT");
            bookmarkNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PartB1");
            // PartB1 takes the salary income box as shown, after the deductions above have been
            // listed.
            bookmarkNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(CharacterFormat);

            // House-property type follows the combo's index: 0, 1 and 2 tick let-out,
            // self-occupied and deemed let-out. Any other index, including -1 when nothing is
            // selected, ticks none.
            if (cboHPType.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("chkLetOut");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboHPType.SelectedIndex == 1)
            {
                bookmarkNavigator.MoveToBookmark("chkSelfOccupied");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (cboHPType.SelectedIndex == 2)
            {
                bookmarkNavigator.MoveToBookmark("chkDeemedLetOut");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }

            // The house-property figures are copied from their own text boxes; none is derived
            // here, so the bookmarks show whatever those boxes hold.
            bookmarkNavigator.MoveToBookmark("HPGross");
            bookmarkNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("HPLocal");
            bookmarkNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("HPAnnual");
            bookmarkNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("HP30");
            bookmarkNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("HPInterest");
            bookmarkNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("HPArrears");
            bookmarkNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PartB2");
            bookmarkNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // Other-source rows go to Tables[6] from row 1, as a serial number and three cells.
            // AddRow runs for every entry, so the template needs only the rows above row 1. For 2
            // entries, rows 1 and 2 are written and two rows are added.
            for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                IWTable table = document.Sections[0].Tables[6];
                table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
            }

            bookmarkNavigator.MoveToBookmark("PartB3");
            bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(CharacterFormat);
            // The other-sources deduction and the 89A relief are copied from their own boxes,
            // ahead of the gross total income in PartB4.
            bookmarkNavigator.MoveToBookmark("Ded57iia");
            bookmarkNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Ded89Aiia");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PartB4");
            bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // Tax-payment rows go to Tables[12] from row 3. Source column 0 is not printed: cells
            // 1 to 4 fill table columns 1 to 4 after the serial number. AddRow runs for every
            // entry, so the template needs at least three rows; for 2 entries, rows 3 and 4 are
            // written.
            for (i = 0; i <= sprTxPayment_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[12];
                table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // Setting RowCount to 0 first clears any rows left from an earlier run. The sheet is
            // then sized to the sum of the four source sheets' non-empty row counts; for example,
            // 2, 1, 0 and 3 give 6 rows.
            sprPreviewTDS_Sheet1.RowCount = 0;
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount;
            // Salary TDS rows copy source cells 0, 1 and 2 into the same columns and source cell 3
            // into column 4. Preview columns 3 and 5 stay empty for these rows. With the sizes 2,
            // 1, 0 and 3, these rows fill preview rows 0 and 1.
            for (i = 0; i <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[AreaCode, 0].Text = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 1].Text = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 2].Text = sprTDS16AB_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 4].Text = sprTDS16AB_Sheet1.Cells[i, 3].Text;
                AreaCode = (short)(AreaCode + 1);
            }

            // Non-salary TDS rows copy six cells straight across into the next free preview rows;
            // in the 2, 1, 0, 3 case that is row 2 alone.
            for (i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[AreaCode, 0].Text = sprTDS16A_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 1].Text = sprTDS16A_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 2].Text = sprTDS16A_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 3].Text = sprTDS16A_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 4].Text = sprTDS16A_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 5].Text = sprTDS16A_Sheet1.Cells[i, 5].Text;
                AreaCode = (short)(AreaCode + 1);
            }

            // 26QC rows skip source column 1: source cells 2 to 6 fill preview columns 1 to 5, and
            // cell 0 goes to column 0.
            for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[AreaCode, 0].Text = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 1].Text = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 2].Text = sprTDS26QC_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 3].Text = sprTDS26QC_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 4].Text = sprTDS26QC_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 5].Text = sprTDS26QC_Sheet1.Cells[i, 6].Text;
                AreaCode = (short)(AreaCode + 1);
            }

            // TCS rows copy six cells straight across and fill the last rows; in the 2, 1, 0, 3
            // case, rows 3 to 5. AreaCode then equals the row count set above.
            for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[AreaCode, 0].Text = sprTCS_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 1].Text = sprTCS_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 2].Text = sprTCS_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 3].Text = sprTCS_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 4].Text = sprTCS_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[AreaCode, 5].Text = sprTCS_Sheet1.Cells[i, 5].Text;
                AreaCode = (short)(AreaCode + 1);
            }

            j = 0;
            // The merged preview feeds Tables[13] from row 3, as a serial number and six cells.
            // The loop counts non-empty rows, so a trailing preview row whose cells are all empty
            // is not printed. AddRow runs for every entry, so the template needs at least three
            // rows.
            for (i = 0; i <= sprPreviewTDS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[13];
                table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // The tax computation bookmarks take their text boxes as shown. Rebate, cess, relief,
            // the interest under 234A, 234B and 234C, the fee and the totals are not recalculated
            // here.
            bookmarkNavigator.MoveToBookmark("TaxOnTotalIncome");
            bookmarkNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Rebate87A");
            bookmarkNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TaxAfterRebate");
            bookmarkNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("CessD3");
            bookmarkNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TotTaxAndCess");
            bookmarkNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Relief");
            bookmarkNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Int234A");
            bookmarkNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Int234B");
            bookmarkNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Int234C");
            bookmarkNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Fee234F");
            bookmarkNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TotTaxIntrest");
            bookmarkNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TotTaxPaid");
            bookmarkNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("AmountPayable");
            bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Refund");
            bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // Exempt-income rows go to Tables[10] from row 2, as a serial number and three cells.
            // This table sits earlier in the template than the tax tables filled above, but only
            // the index matters, not the order of filling.
            for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                IWTable table = document.Sections[0].Tables[10];
                table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // BA schedule rows go to Tables[11] from row 2. Column 0 is left untouched; the serial
            // number goes in column 1 and source cells 0 to 3 in columns 2 to 5. The guard only
            // skips the loop, which would not run anyway for zero rows.
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                for (short BfrRow = 0, loopTo2 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); BfrRow <= loopTo2; BfrRow = (short)(BfrRow + 1))
                {
                    j = BfrRow + 2;
                    IWTable table = document.Sections[0].Tables[11];
                    table.AddRow();
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText((BfrRow + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[BfrRow, 0].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[BfrRow, 1].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[BfrRow, 2].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[BfrRow, 3].Text).ApplyCharacterFormat(CharacterFormat);
                    // When source cell 3 is exactly "Yes", column 6 also gets a tick. That same
                    // text is already written in column 5, so a "Yes" row shows both the word and
                    // the tick.
                    if ((sprSchBA_Sheet1.Cells[BfrRow, 3].Text ?? "") == (("Yes") ?? ""))
                    {
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(CharacterFormat);
                    }
                }

            }
            // Accrual details go to Tables[14] from row 3 without any AddRow, so each entry needs
            // row i+3 to exist in the template already. Source cells 1 to 5 fill columns 1 to 5;
            // column 0 and source cell 0 are not used.
            if (sprOSAccruDtls_Sheet1.NonEmptyRowCount > 0)
            {
                for (short i = 0, loopTo3 = (short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i = (short)(i + 1))
                {
                    j = i + 3;
                    IWTable table = document.Sections[0].Tables[14];
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                }

            }

            // The self and family senior-citizen combo ticks one of three bookmarks on its exact
            // text. Any other text, blank included, ticks none.
            switch (cboSeniorCitizenFlag.Text ?? "")
            {
                case "Yes":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D1Y");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "No":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D1N");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "Not claiming for Self/ Family":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D1NotClaim");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
            }

            // The parents' combo follows the same three-way pattern, with its own third option
            // "Not claiming for Parents".
            switch (cboParentsSeniorCitizenFlag.Text ?? "")
            {
                case "Yes":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D2Y");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "No":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D2N");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }

                case "Not claiming for Parents":
                    {
                        bookmarkNavigator.MoveToBookmark("Sch80D2NotClaim");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
            }

            // The 80D amounts are copied from their boxes as shown, self and family first, then
            // parents, then the eligible deduction. None is summed here.
            bookmarkNavigator.MoveToBookmark("Sch80D1a");
            bookmarkNavigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1ai");
            bookmarkNavigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1aii");
            bookmarkNavigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1b");
            bookmarkNavigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1bi");
            bookmarkNavigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1bii");
            bookmarkNavigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D1biii");
            bookmarkNavigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2a");
            bookmarkNavigator.InsertText(txtParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2ai");
            bookmarkNavigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2aii");
            bookmarkNavigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2b");
            bookmarkNavigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2bi");
            bookmarkNavigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2bii");
            bookmarkNavigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D2biii");
            bookmarkNavigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80D3");
            bookmarkNavigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80G part A rows go to Tables[17] from row 3, with the serial in column 1 and column
            // 0 untouched. Column 2 joins source cells 0 to 4 with two spaces, so cells a, b, c,
            // d, e print as "a  b  c  d  e"; empty cells leave runs of spaces. Cells 5 to 10 fill
            // columns 3 to 8. AddRow skips the last entry, so the template must already hold row
            // 3.
            for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[17];
                if (i < (spr80GA_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 1]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // The part A totals come from the four donation text boxes: cash, other mode, total
            // and eligible amount.
            bookmarkNavigator.MoveToBookmark("Sch80GATotal1");
            bookmarkNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GATotal2");
            bookmarkNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GATotal3");
            bookmarkNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GATotal4");
            bookmarkNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80G part B uses the same row layout in Tables[19]: rows from 3, AddRow for all but
            // the last entry, cells 0 to 4 joined in column 2, and cells 5 to 10 in columns 3 to
            // 8.
            for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[19];
                if (i < (spr80GB_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 1]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(CharacterFormat);
            }

            bookmarkNavigator.MoveToBookmark("Sch80GBTotal1");
            bookmarkNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GBTotal2");
            bookmarkNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GBTotal3");
            bookmarkNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GBTotal4");
            bookmarkNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80G part C repeats the part A layout in Tables[21], so the template must hold row 3
            // of that table as well.
            for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[21];
                if (i < (spr80GC_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 1]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(CharacterFormat);
            }

            bookmarkNavigator.MoveToBookmark("Sch80GCTotal1");
            bookmarkNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GCTotal2");
            bookmarkNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GCTotal3");
            bookmarkNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GCTotal4");
            bookmarkNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80G part D repeats the same layout in Tables[23].
            for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[23];
                if (i < (spr80GD_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 1]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(CharacterFormat);
            }

            bookmarkNavigator.MoveToBookmark("Sch80GDTotal1");
            bookmarkNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GDTotal2");
            bookmarkNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GDTotal3");
            bookmarkNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GDTotal4");
            bookmarkNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            // Sch80GE carries the grand totals over the four 80G parts, taken from their own text
            // boxes rather than summed from the part totals above.
            bookmarkNavigator.MoveToBookmark("Sch80GETotal1");
            bookmarkNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GETotal2");
            bookmarkNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GETotal3");
            bookmarkNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GETotal4");
            bookmarkNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80GGA rows go to Tables[26] from row 2, with the serial in column 1. Column 3 joins
            // source cells 1 to 5 with two spaces, and columns 4 to 7 then take cells 2 to 5 again
            // one by one. For cells a to e, column 3 shows "a  b  c  d  e" and columns 4 to 7 show
            // b, c, d and e. Cell 6 goes to column 8.
            for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                IWTable table = document.Sections[0].Tables[26];
                if (i < (spr80GGA_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 1]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // The 80GGA totals come from four boxes: cash, other mode, total donation and eligible
            // amount.
            bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarkNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarkNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarkNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarkNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80GGC rows go to Tables[28] from row 4, with the serial number in column 0 and
            // source cells 0 to 6 in columns 1 to 7. AddRow skips the last entry, so the template
            // must already hold row 4.
            for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 4;
                IWTable table = document.Sections[0].Tables[28];
                if (i < (spr80GGC_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // The 80GGC totals come from four boxes: cash, other mode, total and eligible amount.
            bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(CharacterFormat);
            j = 0;
            // 80DD rows go to Tables[30] from row 3, with the serial number in column 0 and source
            // cells 0 to 7 in columns 1 to 8. With no rows the template table is left as it is.
            for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[30];
                if (i < (spr80DD_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(CharacterFormat);
            }
            j = 0;
            // 80U rows go to Tables[31] from row 3, with the serial number in column 0 and source
            // cells 0 to 4 in columns 1 to 5. AddRow skips the last entry.
            for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                IWTable table = document.Sections[0].Tables[31];
                if (i < (spr80U_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow();
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(CharacterFormat);
            }

            // The verification block uses its own boxes. The PAN here comes from
            // txtVerificationPAN, not from txtPAN, which is used for the personal details and the
            // file name.
            bookmarkNavigator.MoveToBookmark("VerFullName");
            bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("VerFatherName");
            bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PAN");
            bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("VerPlace");
            bookmarkNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("VerDate");
            bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("Capacity");
            bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(CharacterFormat);
            // The return-preparer name, amount and ID number are copied as typed; blank boxes
            // leave the bookmarks empty.
            bookmarkNavigator.MoveToBookmark("TRPName");
            bookmarkNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TRPAmount");
            bookmarkNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("TRPNo");
            bookmarkNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(CharacterFormat);
            // Each Part C deduction row carries a section code in column 0 and an amount in column
            // 2. The loop increments in a checked context, so an overflow would throw rather than
            // wrap.
            for (int i = 0, loopTo26 = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo26; i = checked(i + 1))
            {
                // The ordinal comparison with false skips rows whose code cell is empty, so a
                // blank row writes nothing.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                {
                    string BookMarkName = "";
                    // The match is exact and case-sensitive. Most codes map to "PartC" plus the
                    // code; the two 80CCD contribution codes map to PartC80CCD1 and PartC80CCD2
                    // instead.
                    switch (sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                    {
                        case "80C":
                            {
                                BookMarkName = "PartC80C";
                                break;
                            }

                        case "80CCC":
                            {
                                BookMarkName = "PartC80CCC";
                                break;
                            }

                        case "80CCDEmployeeOrSE":
                            {
                                BookMarkName = "PartC80CCD1";
                                break;
                            }

                        case "80CCDEmployer":
                            {
                                BookMarkName = "PartC80CCD2";
                                break;
                            }

                        case "80CCD1B":
                            {
                                BookMarkName = "PartC80CCD1B";
                                break;
                            }

                        case "80DD":
                            {
                                BookMarkName = "PartC80DD";
                                break;
                            }

                        case "80DDB":
                            {
                                BookMarkName = "PartC80DDB";
                                break;
                            }

                        case "80E":
                            {
                                BookMarkName = "PartC80E";
                                break;
                            }

                        case "80EE":
                            {
                                BookMarkName = "PartC80EE";
                                break;
                            }

                        case "80G":
                            {
                                BookMarkName = "PartC80G";
                                break;
                            }

                        case "80GG":
                            {
                                BookMarkName = "PartC80GG";
                                break;
                            }

                        case "80GGA":
                            {
                                BookMarkName = "PartC80GGA";
                                break;
                            }

                        case "80GGC":
                            {
                                BookMarkName = "PartC80GGC";
                                break;
                            }

                        case "80TTA":
                            {
                                BookMarkName = "PartC80TTA";
                                break;
                            }

                        case "80TTB":
                            {
                                BookMarkName = "PartC80TTB";
                                break;
                            }

                        case "80U":
                            {
                                BookMarkName = "PartC80U";
                                break;
                            }

                        case "80EEA":
                            {
                                BookMarkName = "PartC80EEA";
                                break;
                            }

                        case "80EEB":
                            {
                                BookMarkName = "PartC80EEB";
                                break;
                            }

                        case "80D":
                            {
                                BookMarkName = "PartC80D";
                                break;
                            }
                    }

                    bookmarkNavigator.MoveToBookmark(BookMarkName);
                    // The amount is read from the cell's Value rather than its Text, passed
                    // through Val and written back as a number: 150000 prints as "150000", and a
                    // non-numeric value prints as "0". Column 1 of the sheet is not printed.
                    bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value))).ApplyCharacterFormat(CharacterFormat);
                }
            }

            // The Part C total deduction and total income come from their text boxes, not from the
            // rows written just above.
            bookmarkNavigator.MoveToBookmark("PartCTotalDeduction");
            bookmarkNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(CharacterFormat);
            bookmarkNavigator.MoveToBookmark("PartCTotalIncome");
            bookmarkNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(CharacterFormat);

            // The print-date footer is written only when the box is ticked. It is a fixed prefix
            // plus DateTime.Now in the current culture's default format, so its look depends on
            // the machine's regional settings.
            if (chkprintdate.Checked)
            {
                bookmarkNavigator.MoveToBookmark("FooterPrintdate");
                bookmarkNavigator.InsertText("Printed by GalreRen-" + System.DateTime.Now.ToString()).ApplyCharacterFormat(CharacterFormat);
            }
            // Saves to the ITRWord folder under the startup directory. The name is the PAN
            // directly followed by "ITR1 AY " and strAY: PAN P and year Y give "PITR1 AY Y.docx".
            document.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            // With the PDF box ticked, ConvertPDF gets the same path without the .docx extension.
            // Otherwise the saved .docx is passed to Process.Start.
            if (chkPDF.Checked == true)
                TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString());
            else
                Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            // The cursor returns to the default only here, after the save and the PDF or open step
            // have finished.
            this.Cursor = Cursors.Default;
        }
    }
}
