/*
 * Fills a Word template with the assessee's return data taken from this form, saves it, and then
 * either converts it to PDF or opens the Word file. PopulateITRSync reads text boxes, combo boxes
 * and spreadsheet sheets. It writes single values into named bookmarks through one
 * BookmarksNavigator, and writes repeating entries into tables found by their position among the
 * tables of the template's first section. TDS and TCS entries from four source sheets are first
 * merged into sprPreviewTDS_Sheet1, and that sheet is then copied into its table. A PAN must be
 * entered first, because the saved file name is built from it and from TPITRMod1.strAY.
 */
using System;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR1_26
	{
		/// <summary>
		/// Builds the whole document in one pass, in template order: personal details, filing
		/// status, salary, house property, other sources, exempt income, capital gains, schedules,
		/// TDS, tax computation, deduction schedules, HRA, loan interest, verification and Part C,
		/// then saves. Most values are copied as the controls display them, so the report mirrors
		/// the form rather than recalculating it. Only gross salary, the section 16 total, the
		/// capital gain figures and the Part C amounts go through Val. The method returns early,
		/// before the template is opened, when the PAN box is empty.
		/// </summary>
		public void PopulateITRSync()
		{
			// Write cursor into sprPreviewTDS_Sheet1 while the four TDS/TCS sources are appended
			// one after another. It is a short, so it is cast to int wherever it indexes a cell.
			short tdsRow = 0;
			// The wait cursor is set before any work. Both the PAN-missing return below and the
			// normal end of the method put it back to Default.
			this.Cursor = Cursors.WaitCursor;
			// The ?? "" pattern used throughout treats a null Text the same as an empty one.
			// Without a PAN nothing is built, because the PAN is part of the output file name.
			if ((this.txtPAN.Text ?? "") == "") {
				Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
				// Restored here because the method leaves before reaching the reset at its end.
				this.Cursor = Cursors.Default;
				return;
			}
			//Open the Word file as template.
			Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR1-26", Syncfusion.DocIO.FormatType.Docx);
			//Create an instance of Bookmark Navigator class and attach with the document
			Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
			//Character format
			Syncfusion.DocIO.DLS.WCharacterFormat characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
			// characterFormat1 belongs to the same document, but none of its properties are set.
			// The house property labels written with it therefore do not get the bold 9-point
			// Times New Roman used for every filled-in value. The template itself is opened from
			// Report\ITR1-26 under the startup folder and read as Docx, even though that path has
			// no extension.
			Syncfusion.DocIO.DLS.WCharacterFormat characterFormat1 = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
			// characterFormat is the one shared format passed to nearly every InsertText and
			// AppendText call below, so changing bold, size or font here restyles almost every
			// inserted value at once.
			characterFormat.Bold = true;
			characterFormat.FontSize = 9;
			characterFormat.FontName = "Times New Roman";
			// The full name is the first name, plus the middle and last names only when they are
			// non-empty, each joined by one space. With first "A", middle "" and last "C" the
			// result is "A C". A blank first name with middle "B" gives " B", with a leading
			// space.
			string Fullname = this.txtFirstName.Text;
			if ((this.txtMiddleName.Text ?? "") != "") {
				Fullname = Fullname + " " + this.txtMiddleName.Text;
			}
			if ((this.txtLastName.Text ?? "") != "") {
				Fullname = Fullname + " " + this.txtLastName.Text;
			}
			// The footer gets the full name, one space, then the assessment year string. The same
			// TPITRMod1.strAY is used again in the saved file name at the end.
			bookmarkNavigator.MoveToBookmark("FooterName");
			bookmarkNavigator.InsertText(Fullname + " " + TPITRMod1.strAY).ApplyCharacterFormat(characterFormat);
			// Each MoveToBookmark and InsertText pair places text at that bookmark's position. The
			// bookmark name must exist in the template with exactly this spelling for the value to
			// appear there.
			bookmarkNavigator.MoveToBookmark("PIName");
			bookmarkNavigator.InsertText(Fullname).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIPAN");
			bookmarkNavigator.InsertText(this.txtPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIFlat");
			bookmarkNavigator.InsertText(this.txtAddress1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIPremises");
			bookmarkNavigator.InsertText(this.txtAddress2.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIRoad");
			bookmarkNavigator.InsertText(this.txtAddress3.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIArea");
			bookmarkNavigator.InsertText(this.txtAddress4.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PICity");
			bookmarkNavigator.InsertText(this.txtCity.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIDOB");
			bookmarkNavigator.InsertText(this.mskDOB.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIState");
			bookmarkNavigator.InsertText(this.cboState.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIPIN");
			bookmarkNavigator.InsertText(this.txtPIN.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PICountry");
			bookmarkNavigator.InsertText(this.cboCountry.Text).ApplyCharacterFormat(characterFormat);

			// The secondary address block mirrors the primary one, using bookmark names ending in
			// 1. cboSecAdd's text is written as it stands. The secondary address fields are
			// written whatever that combo says, so filled boxes print even when the answer is not
			// yes.
			bookmarkNavigator.MoveToBookmark("SecAddYesNo");
			bookmarkNavigator.InsertText(this.cboSecAdd.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIFlat1");
			bookmarkNavigator.InsertText(this.txtSecAddress1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIPremises1");
			bookmarkNavigator.InsertText(this.txtSecAddress2.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIRoad1");
			bookmarkNavigator.InsertText(this.txtSecAddress3.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIArea1");
			bookmarkNavigator.InsertText(this.txtSecAddress4.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PICity1");
			bookmarkNavigator.InsertText(this.txtCity1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIState1");
			bookmarkNavigator.InsertText(this.cboState1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIPIN1");
			bookmarkNavigator.InsertText(this.txtPIN1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PICountry1");
			bookmarkNavigator.InsertText(this.cboCountry1.Text).ApplyCharacterFormat(characterFormat);

			// Employer category ticks at most one box, chosen by list position rather than text.
			// Index 0 goes to PIGovt, 1 to PISGovt, 2 to PIPSU, 3 to 6 to the four pensioner boxes
			// (CG, SG, PSU, OTH), 7 to PIOther and 8 to PINA. SelectedIndex -1 (nothing chosen) or
			// any index above 8 ticks nothing. Reordering the combo's items therefore moves the
			// tick to a different box.
			if (cboEmployerCategory.SelectedIndex == 0) {
				bookmarkNavigator.MoveToBookmark("PIGovt");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 1) {
				bookmarkNavigator.MoveToBookmark("PISGovt");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 2) {
				bookmarkNavigator.MoveToBookmark("PIPSU");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 3) {
				bookmarkNavigator.MoveToBookmark("PIPensionersCG");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 4) {
				bookmarkNavigator.MoveToBookmark("PIPensionersSG");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 5) {
				bookmarkNavigator.MoveToBookmark("PIPensionersPSU");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 6) {
				bookmarkNavigator.MoveToBookmark("PIPensionersOTH");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 7) {
				bookmarkNavigator.MoveToBookmark("PIOther");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if (cboEmployerCategory.SelectedIndex == 8) {
				bookmarkNavigator.MoveToBookmark("PINA");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}

			// Primary and secondary email and mobile are written unconditionally. An empty box
			// inserts an empty string, leaving the bookmark visually blank.
			bookmarkNavigator.MoveToBookmark("PIEmail");
			bookmarkNavigator.InsertText(this.txtEmail.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIMobNo");
			bookmarkNavigator.InsertText(this.txtMobileNo1.Text).ApplyCharacterFormat(characterFormat);

			bookmarkNavigator.MoveToBookmark("PIEmail1");
			bookmarkNavigator.InsertText(this.txtEmail1.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIMobNo1");
			bookmarkNavigator.InsertText(this.txtMobileNo2.Text).ApplyCharacterFormat(characterFormat);

			
			// Representative section: "Yes" fills RepYN plus the name, email and contact
			// bookmarks. "No" writes only RepYN. Any other text, including an empty selection,
			// leaves all four bookmarks untouched. The comparison is exact and case-sensitive.
			if ((this.cboRep.Text ?? "") == "Yes") {
				bookmarkNavigator.MoveToBookmark("RepYN");
				bookmarkNavigator.InsertText("Yes").ApplyCharacterFormat(characterFormat);

				bookmarkNavigator.MoveToBookmark("RepName");
				bookmarkNavigator.InsertText(this.txtReprName.Text).ApplyCharacterFormat(characterFormat);
				bookmarkNavigator.MoveToBookmark("RepEmail");
				bookmarkNavigator.InsertText(this.txtReprEmail.Text).ApplyCharacterFormat(characterFormat);
				bookmarkNavigator.MoveToBookmark("RepContNo");
				bookmarkNavigator.InsertText(this.txtReprMobile.Text).ApplyCharacterFormat(characterFormat);
			} else if ((this.cboRep.Text ?? "") == "No") {
				bookmarkNavigator.MoveToBookmark("RepYN");
				bookmarkNavigator.InsertText("No").ApplyCharacterFormat(characterFormat);
			}

			// The return code is matched on the full combo text, including the section reference.
			// Changing an item's wording in the combo without changing the case label here stops
			// its tick from appearing. Bookmark numbers follow case order, not the code prefix:
			// code 20 ticks returncode9. Unmatched text ticks none of the nine.
			switch (cboReturnCode.Text) {
				case "11-On or Before due date u/s 139(1)":
					bookmarkNavigator.MoveToBookmark("returncode1");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "12-Belated u/s 139(4)":
					bookmarkNavigator.MoveToBookmark("returncode2");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "13-In Response to Notice u/s 142(1)":
					bookmarkNavigator.MoveToBookmark("returncode3");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "14-In Response to Notice u/s 148":
					bookmarkNavigator.MoveToBookmark("returncode4");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "15-Response to Notice u/s 153A":
					bookmarkNavigator.MoveToBookmark("returncode5");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "16-Response to Notice u/s 153C":
					bookmarkNavigator.MoveToBookmark("returncode6");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "17-Revised u/s 139(5)":
					bookmarkNavigator.MoveToBookmark("returncode7");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "18-Defective u/s 139(9)":
					bookmarkNavigator.MoveToBookmark("returncode8");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "20-u/s 119(2)(b)":
					bookmarkNavigator.MoveToBookmark("returncode9");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
			}
			// The due date combo text is copied as displayed, without parsing it as a date.
			bookmarkNavigator.MoveToBookmark("ITRDueDate");
			bookmarkNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(characterFormat);

			// The navigator moves to NewTaxRegimeOut before the test because both branches write
			// to it. Anything other than exactly "Yes", including an empty selection, prints "No",
			// so this field is never left blank.
			bookmarkNavigator.MoveToBookmark("NewTaxRegimeOut");
			if ((this.cboNewregmOUT.Text ?? "") == "Yes") {
				bookmarkNavigator.InsertText("Yes").ApplyCharacterFormat(characterFormat);
			} else
				bookmarkNavigator.InsertText("No").ApplyCharacterFormat(characterFormat);

			// Unlike the regime field, each of these Yes/No questions has two separate tick
			// bookmarks. Text other than exactly "Yes" or "No" ticks neither of them.
			if ((this.cboSevenProvo.Text ?? "") == "Yes") {
				bookmarkNavigator.MoveToBookmark("incomeunder139Yes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if ((this.cboSevenProvo.Text ?? "") == "No") {
				bookmarkNavigator.MoveToBookmark("incomeunder139No");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}

			// The amount2 bookmark is filled only on "Yes". On "No" it keeps whatever the template
			// has, even if txtTravelExpenses still holds a number.
			if ((this.cboTravelExpenses.Text ?? "") == "Yes") {
				bookmarkNavigator.MoveToBookmark("exceeding2lakhsYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarkNavigator.MoveToBookmark("amount2");
				bookmarkNavigator.InsertText(this.txtTravelExpenses.Text).ApplyCharacterFormat(characterFormat);
			} else if ((this.cboTravelExpenses.Text ?? "") == "No") {
				bookmarkNavigator.MoveToBookmark("exceeding2lakhsNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}

			// Same pattern as the travel question: amount3 receives txtElectric only when the
			// answer is "Yes".
			if ((this.cboElectric.Text ?? "") == "Yes") {
				bookmarkNavigator.MoveToBookmark("exceeding1lakhsYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarkNavigator.MoveToBookmark("amount3");
				bookmarkNavigator.InsertText(this.txtElectric.Text).ApplyCharacterFormat(characterFormat);
			} else if ((this.cboElectric.Text ?? "") == "No") {
				bookmarkNavigator.MoveToBookmark("exceeding1lakhsNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}

			// Tick-only question. The related detail rows come from the clause-type sheet in the
			// loop that follows, and that loop runs whatever this answer is.
			if ((this.cboclauseiv7provisio139i.Text ?? "") == "Yes") {
				bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			} else if ((this.cboclauseiv7provisio139i.Text ?? "") == "No") {
				bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}

			// Clause-type rows go into table index 2, starting at row 1 below one header row, as
			// serial, sheet column 0 and sheet column 1. A row is appended only for entries before
			// the last, so N entries append N-1 rows, and the template must already hold rows 0
			// and 1. With 3 entries, rows are appended on i = 0 and 1 and data lands in rows 1, 2
			// and 3. An empty sheet skips the loop and leaves the template's data row blank.
			for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 1;
				// Tables are looked up by index inside each iteration. The index counts every
				// table in section 0 of the template, so inserting or removing a table before this
				// one in the template shifts which table receives these rows.
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[2];
				if (i < (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1)) {
					// The two true arguments ask DocIO to copy the last row's formatting and to
					// create its cells, so the appended row has the same columns as the template
					// row and can be indexed directly.
					table.AddRow(true, true);
				}
				// AddParagraph appends a new paragraph to the cell, so any paragraph the template
				// already has there, even an empty one, stays above the inserted value.
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);			
				table[j, 1].AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);			
			}

			// Acknowledgement number, original filing date, notice date and notice number are
			// written whatever return code was chosen. Empty boxes insert empty text.
			bookmarkNavigator.MoveToBookmark("PIReceiptNo");
			bookmarkNavigator.InsertText(this.txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("DateOfFilingOriReturn");
			bookmarkNavigator.InsertText(this.txtRetDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("DateOfResponce");
			bookmarkNavigator.InsertText(this.mskNoticeDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("NoticeNumber");
			bookmarkNavigator.InsertText(this.txtNoticeNumber.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PIAadhaar");
			bookmarkNavigator.InsertText(this.txtAadharNo.Text).ApplyCharacterFormat(characterFormat);

			bookmarkNavigator.MoveToBookmark("GrossSal");
			// Gross salary is recomputed here rather than read from a total box. The salary, lieu
			// and perquisite texts are each read with Val, summed, and turned back into text by
			// appending an empty string. Val reads only the leading number, so "50000", "2000" and
			// "" give 52000, while "1,000" counts as 1 because Val stops at the comma.
			bookmarkNavigator.InsertText((Microsoft.VisualBasic.Conversion.Val(this.txtSal.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtSalLieu.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtSalPer.Text)) + "").ApplyCharacterFormat(characterFormat);
			// The breakdown is copied as typed. Sal17_2 receives the perquisites box and Sal17_3
			// the lieu box, which is the reverse of their order in the sum above.
			bookmarkNavigator.MoveToBookmark("Sal17_1");
			bookmarkNavigator.InsertText(this.txtSal.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sal17_2");
			bookmarkNavigator.InsertText(this.txtSalPer.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sal17_3");
			bookmarkNavigator.InsertText(this.txtSalLieu.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sal17_3");
			bookmarkNavigator.InsertText(this.txtSalLieu.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("SalNet");
			bookmarkNavigator.InsertText(this.txtSalNet.Text).ApplyCharacterFormat(characterFormat);

			// j is reset before each table section. Every loop assigns it before use, so the reset
			// matters only to code that reads j without a loop running.
			j = 0;

			// Salary allowances go to table index 4 from row 1. Here a row is appended on every
			// iteration, unlike the clause table, so N entries append N rows. Table column 0 gets
			// the serial, column 1 sheet column 0 and column 3 sheet column 2; sheet column 1 and
			// table column 2 are not written.
			for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 1;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[4];
				table.AddRow(true, true);
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}

			bookmarkNavigator.MoveToBookmark("SalAllow");
			bookmarkNavigator.InsertText(this.txtSalAllow.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("SalDed16");
			// The section 16 total is recomputed with Val in the same way as gross salary, so
			// non-numeric text counts as 0. The three parts below are printed exactly as typed.
			bookmarkNavigator.InsertText((Microsoft.VisualBasic.Conversion.Val(this.txtSal16iaDed.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtSal16iiDed.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtSal16iiiDed.Text)) + "").ApplyCharacterFormat(characterFormat);

			bookmarkNavigator.MoveToBookmark("SalStdDed");
			bookmarkNavigator.InsertText(this.txtSal16iaDed.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("SalEW");
			bookmarkNavigator.InsertText(this.txtSal16iiDed.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("SalPT");
			bookmarkNavigator.InsertText(this.txtSal16iiiDed.Text).ApplyCharacterFormat(characterFormat);

			// Income chargeable under salaries is copied from its own box, not derived from the
			// values above.
			bookmarkNavigator.MoveToBookmark("PartB1");
			bookmarkNavigator.InsertText(this.txtSalIncome.Text).ApplyCharacterFormat(characterFormat);

			// j is the index of the current property's first row in the table. It must start at 0
			// here because the property loop adds hrow to it instead of assigning it. hrow holds
			// the number of rows used by the previous property, and brow counts rows inside the
			// current one.
			j = 0;
			short hrow = 0;
			short brow = 0;


			// Properties are stored one per column, from column 1 (column 0 is skipped). Rows have
			// fixed meanings: 0 address, 1 town, 2 state, 3 PIN, 4 co-owned flag, 5 share, 6 type,
			// and 9 to 23 the computed amounts, country, ZIP and owner fields. A column whose
			// address cell is blank is skipped entirely. The heading uses the column number, so
			// filled columns 1 and 3 print as Property 1 and Property 3.
			for (i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++) {
				if ((sprHouseProperty_Sheet1.Cells[0, i].Text ?? "") != "") {
					// Each property starts right after the previous block. For the first, j is 0 +
					// 0. If that property used 17 rows, the second begins at row 17.
					j = j + hrow;
					brow = 0;
					Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[6];
					// The heading goes into row j without an append first, so row j must already
					// exist in the table when it is written.
					table[j + brow, 0].AddParagraph().AppendText("Property " + i).ApplyCharacterFormat(characterFormat);
					// Every step below follows the same order: write the cells of row j + brow,
					// increment brow, then append a row so the next write has a row to land in.
					brow = (short)(brow + 1);
					table.AddRow(true, true);
					table[j + brow, 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterFormat);
					//Town and City
					table[j + brow, 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterFormat);

					brow = (short)(brow + 1);
					table.AddRow(true, true);
					//State pin pin
					table[j + brow, 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterFormat1);
					// State and PIN share one cell, joined by a comma with no space, for example
					// "S,123456". An empty state or PIN still leaves the comma.
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterFormat);
					//is the property co-owned
					table[j + brow, 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterFormat1);
					// The co-owned cell is read through Value, not Text, and converted to a
					// string. Only a value whose string form is exactly "True", as a checked
					// boolean gives, prints Yes. Empty or any other value prints No.
					if (Convert.ToString(sprHouseProperty_Sheet1.Cells[4, i].Value) == "True") {
						table[j + brow, 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterFormat);
					} else {
						table[j + brow, 3].AddParagraph().AppendText("No").ApplyCharacterFormat(characterFormat);
					}

					brow = (short)(brow + 1);
					table.AddRow(true, true);

					//percentage share
					table[j + brow, 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterFormat1);
					// The percentage share cell is copied as displayed, whether or not the
					// property is marked co-owned.
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterFormat);

					brow = (short)(brow + 1);
					table.AddRow(true, true);

					//Percentage of share
					table[j + brow, 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterFormat1);
					// The column headings for co-owners are written even when no co-owner rows
					// follow.
					table[j + brow, 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterFormat1);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					int l, m;
					//Name, PAN, Aadhaar and per share are in this sheet cell(1)
					for (l = 0; l <= sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; l++) {
						if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[l, 0].Text) == i) {
							table[j + brow, 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[l, 1].Text).ApplyCharacterFormat(characterFormat);
							table[j + brow, 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[l, 2].Text).ApplyCharacterFormat(characterFormat);
							table[j + brow, 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[l, 3].Text).ApplyCharacterFormat(characterFormat);
							table[j + brow, 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[l, 4].Text).ApplyCharacterFormat(characterFormat);
							brow = (short)(brow + 1);
							table.AddRow(true, true);
						}
					}

					//Type of property
					brow = (short)(brow += 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					//Name, PAN and Is Property Under Construction are in this sheet cell(1) 
					for (m = 0; m <= sprTenantDetails_Sheet1.NonEmptyRowCount - 1; m++) {
						if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[m, 0].Text) == i) {
							table[j + brow, 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterFormat1);
							table[j + brow, 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[m, 1].Text).ApplyCharacterFormat(characterFormat);
							table[j + brow, 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterFormat1);
							table[j + brow, 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[m, 2].Text).ApplyCharacterFormat(characterFormat);
							brow = (short)(brow + 1);
							table.AddRow(true, true);
						}
					}

					//Sheet 4
					table[j + brow, 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterFormat);
					table[j + brow, 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterFormat);
					table[j + brow, 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterFormat);
					table[j + brow, 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterFormat);
					table[j + brow, 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterFormat);
					table[j + brow, 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					// The income row has only its label and value; its two right-hand cells are
					// left as the appended row created them.
					table[j + brow, 0].AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					// Country and ZIP come from sheet rows 20 and 21, and the owner fields that
					// follow from rows 22 and 23.
					table[j + brow, 0].AddParagraph().AppendText("Country Name").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[20, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);

					table[j + brow, 0].AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[21, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);
					//End of sheet4

					//Sheet2
					table[j + brow, 0].AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[22, i].Text).ApplyCharacterFormat(characterFormat);
					brow = (short)(brow + 1);
					table.AddRow(true, true);


					table[j + brow, 0].AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(characterFormat1);
					table[j + brow, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[23, i].Text).ApplyCharacterFormat(characterFormat);

					// The final increment and append leave brow one past the last written row, and
					// hrow takes that value next. A property with no co-owners or tenants
					// therefore spans 17 rows (0 to 16 of its block), and each co-owner or tenant
					// adds one more.
					brow = (short)(brow + 1);
					table.AddRow(true, true);
					//End of Sheet2

					hrow = brow;
				}
			}

			// House property income total comes from its own text box. It is not summed from the
			// per-property K values written above.
			bookmarkNavigator.MoveToBookmark("HPB2");
			bookmarkNavigator.InsertText(this.txtHousePropIncome.Text).ApplyCharacterFormat(characterFormat);

			j = 0;

			// Other-source income goes to table index 8 from row 1, appending on every iteration.
			// Columns are serial, nature (sheet column 0), country (column 1) and gross amount
			// (column 2).
			for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++) {

				j = i + 1;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[8];
				table.AddRow(true, true);
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				//Nature
				table[j, 1].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//Country 
				table[j, 2].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//gross out 
				table[j, 3].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);

			}
			// Part B totals for other sources, the 57(iia) deduction and gross total income are
			// copied from their boxes as displayed.
			bookmarkNavigator.MoveToBookmark("PartB3");
			bookmarkNavigator.InsertText(this.txtOtherIncome.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Ded57iia");
			bookmarkNavigator.InsertText(this.txtDed57iia.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PartB4");
			bookmarkNavigator.InsertText(this.txtGrossTotalIncome.Text).ApplyCharacterFormat(characterFormat);

			bookmarkNavigator.MoveToBookmark("PartB5");
			bookmarkNavigator.InsertText(this.txtGrossTotalIncomeinLTCG112a.Text).ApplyCharacterFormat(characterFormat);

			j = 0;

			// Exempt income goes to table index 12 from row 2, below two header rows, appending on
			// every iteration. Table column 2 joins sheet columns 1 and 3 with two spaces, and the
			// amount comes from sheet column 2.
			for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[12];
				table.AddRow(true, true);
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//Country
				table[j, 2].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text + "  " + sprExemptIncome_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Amount
				table[j, 3].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);

			}
			// Capital gain figures pass through Val and back to text. A blank box prints 0, text
			// after the leading number is dropped, and Convert.ToString formats the double with
			// the current culture.
			bookmarkNavigator.MoveToBookmark("CGSale");
			bookmarkNavigator.InsertText(Convert.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtCGSale.Text))).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("CGCOA");
			bookmarkNavigator.InsertText(Convert.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtCGCost.Text))).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("LTCG112A");
			bookmarkNavigator.InsertText(Convert.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtLTCG112A.Text))).ApplyCharacterFormat(characterFormat);

			// Separate short counters are used for the two loops that compare against a short-cast
			// bound, instead of i.
			short c, d;
			//Sheet3
			if (sprSchBA_Sheet1.NonEmptyRowCount > 0) {
				for (c = 0; c <= (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); c++) {
					j = c + 2;
					Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[14];
					table.AddRow(true, true);
					table[j, 1].AddParagraph().AppendText((c + 1).ToString()).ApplyCharacterFormat(characterFormat);
					//country
					table[j, 2].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[c, 0].Text).ApplyCharacterFormat(characterFormat);
					//value
					table[j, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[c, 1].Text).ApplyCharacterFormat(characterFormat);
					//FmV of Asser
					table[j, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[c, 2].Text).ApplyCharacterFormat(characterFormat);
					//Res
					table[j, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[c, 3].Text).ApplyCharacterFormat(characterFormat);
					if ((sprSchBA_Sheet1.Cells[c, 4].Text ?? "") == "Yes") {
						table[j, 6].AddParagraph().AppendText("√").ApplyCharacterFormat(characterFormat);
					}
				}
			}
			j = 0;

			// Tax payment rows go to table index 15 from row 3, appending on every iteration.
			// Sheet column 0 is not copied; the loop supplies the serial, and sheet columns 1 to 4
			// fill table columns 1 to 4.
			for (i = 0; i <= sprTxPayment_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[15];
				table.AddRow(true, true);
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				//Country 
				table[j, 1].AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//Mode of payment or Nature of Asset
				table[j, 2].AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Amount paid for Residential purpose
				table[j, 3].AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Amount paid for other purpose
				table[j, 4].AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);

			}

			//PartB6 32.TDS from Salary in India
			sprPreviewTDS_Sheet1.RowCount = 0;
			// Setting RowCount to 0 on the line above discards rows from an earlier run. The sheet
			// is then sized to the total of the four source counts, so each copied row has a
			// place. Rows are appended in a fixed order: 16AB, 16A, 26QC, TCS. With 2, 1, 0 and 1
			// source rows, preview rows 0-1 come from 16AB, row 2 from 16A and row 3 from TCS.
			sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount;
			// 16AB rows fill preview columns 0, 1, 2 and 4 only. The sheet's column 3 lands in
			// preview column 4, and preview columns 3, 5 and 6 stay empty for these rows.
			for (i = 0; i <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; i++) {
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 0].Text = sprTDS16AB_Sheet1.Cells[i, 0].Text; //PAN OF Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 1].Text = sprTDS16AB_Sheet1.Cells[i, 1].Text; //Name of deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 2].Text = sprTDS16AB_Sheet1.Cells[i, 2].Text; //Tan of Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 4].Text = sprTDS16AB_Sheet1.Cells[i, 3].Text; //Total Tax deducted
				tdsRow = (short)(tdsRow + 1);
			}
			// 16A rows map columns 0 to 6 straight across, so they are the only source that fills
			// all seven preview columns.
			for (i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++) {
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 0].Text = sprTDS16A_Sheet1.Cells[i, 0].Text; //PAN OF Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 1].Text = sprTDS16A_Sheet1.Cells[i, 1].Text; //Name of deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 2].Text = sprTDS16A_Sheet1.Cells[i, 2].Text; //Tan of Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 3].Text = sprTDS16A_Sheet1.Cells[i, 3].Text; //Total Amount Credited
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 4].Text = sprTDS16A_Sheet1.Cells[i, 4].Text; //Tax Deducted
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 5].Text = sprTDS16A_Sheet1.Cells[i, 5].Text; //Total Tas Deposited
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 6].Text = sprTDS16A_Sheet1.Cells[i, 6].Text; // Claimed Amount
				tdsRow = (short)(tdsRow + 1);
			}
			// 26QC source column 1 is not copied. Source columns 2 to 7 shift left into preview
			// columns 1 to 6.
			for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++) {
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 0].Text = sprTDS26QC_Sheet1.Cells[i, 0].Text; //PAN OF Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 1].Text = sprTDS26QC_Sheet1.Cells[i, 2].Text; //Name of deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 2].Text = sprTDS26QC_Sheet1.Cells[i, 3].Text; //Tan of Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 3].Text = sprTDS26QC_Sheet1.Cells[i, 4].Text; //Total Amount Credited
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 4].Text = sprTDS26QC_Sheet1.Cells[i, 5].Text; // Tax Deducted
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 5].Text = sprTDS26QC_Sheet1.Cells[i, 6].Text; //Total Tax deposited
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 6].Text = sprTDS26QC_Sheet1.Cells[i, 7].Text; // Claimed Amount
				tdsRow = (short)(tdsRow + 1);

			}
			// TCS rows fill preview columns 0 to 5. Column 6, the claimed amount for the other
			// sources, stays empty.
			for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++) {
				//PAN OF Deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 0].Text = sprTCS_Sheet1.Cells[i, 0].Text;
				//Name of deductor
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 1].Text = sprTCS_Sheet1.Cells[i, 1].Text; 
				//SerialNumber in Form 27D
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 2].Text = sprTCS_Sheet1.Cells[i, 2].Text; 
				//Amount Paid
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 3].Text = sprTCS_Sheet1.Cells[i, 3].Text; 
				//AmountCollectedCreditedWholly
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 4].Text = sprTCS_Sheet1.Cells[i, 4].Text; 
				//Tax collected Credited To You
				sprPreviewTDS_Sheet1.Cells[(int)tdsRow, 5].Text = sprTCS_Sheet1.Cells[i, 5].Text; 
				tdsRow = (short)(tdsRow + 1);
			}

			j = 0;
			// Preview columns 0 to 6 map to table columns 1 to 7 of table index 16, with the
			// running serial in column 0, starting at row 3 below the headers. The loop count is
			// the preview's NonEmptyRowCount, not tdsRow.
			for (i = 0; i <= sprPreviewTDS_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[16];
				table.AddRow(true, true);
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				table[j, 4].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				table[j, 5].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				table[j, 6].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				table[j, 7].AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}

			// Tax computation values, interest, fee, totals, payable and refund are copied as
			// displayed. None of them is recomputed from the figures written earlier.
			bookmarkNavigator.MoveToBookmark("TaxOnTotalIncome");
			bookmarkNavigator.InsertText(this.txtTaxPayableIncome.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Rebate87A");
			bookmarkNavigator.InsertText(this.txt87A.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TaxAfterRebate");
			bookmarkNavigator.InsertText(this.txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("CessD3");
			bookmarkNavigator.InsertText(this.txtEducationCess.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TotTaxAndCess");
			bookmarkNavigator.InsertText(this.txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Relief");
			bookmarkNavigator.InsertText(this.txtRelief89.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Int234A");
			bookmarkNavigator.InsertText(this.txtInterest234A.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Int234B");
			bookmarkNavigator.InsertText(this.txtInterest234B.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Int234C");
			bookmarkNavigator.InsertText(this.txtInterest234C.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Fee234F");
			bookmarkNavigator.InsertText(this.txtInterest234F.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TotTaxIntrest");
			bookmarkNavigator.InsertText(this.txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TotTaxPaid");
			bookmarkNavigator.InsertText(this.txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("AmountPayable");
			bookmarkNavigator.InsertText(this.txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Refund");
			bookmarkNavigator.InsertText(this.txtRefund.Text).ApplyCharacterFormat(characterFormat);


			// Accrual details go to table index 17 from row 3. Unlike the other loops, no row is
			// appended here, so N entries need rows 3 to N + 2 to exist in the template already.
			// Sheet column 0 and table column 0 are both skipped; sheet columns 1 to 5 go to table
			// columns 1 to 5.
			if (sprOSAccruDtls_Sheet1.NonEmptyRowCount > 0) {
				for (d = 0; d <= (short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1); d++) {
					j = d + 3;
					Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[17];
					//Nature code
					table[j, 1].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[d, 1].Text).ApplyCharacterFormat(characterFormat);
					//Source
					table[j, 2].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[d, 2].Text).ApplyCharacterFormat(characterFormat);
					//Asses year
					table[j, 3].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[d, 3].Text).ApplyCharacterFormat(characterFormat);
					//Amount 
					table[j, 4].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[d, 4].Text).ApplyCharacterFormat(characterFormat);
					//PreviousYear
					table[j, 5].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[d, 5].Text).ApplyCharacterFormat(characterFormat);

				}
			}


			//list deduction vi of schema
			switch (cboSeniorCitizenFlag.Text) {
				// Self and family senior-citizen status ticks one of three bookmarks on an exact
				// text match of "Yes", "No" or the not-claiming text. Any other text ticks none.
				case "Yes":
					bookmarkNavigator.MoveToBookmark("Sch80D1Y");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "No":
					bookmarkNavigator.MoveToBookmark("Sch80D1N");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "Not claiming for Self/ Family":
					bookmarkNavigator.MoveToBookmark("Sch80D1NotClaim");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
			}
			// The parents' status works the same way but has its own not-claiming wording, so the
			// two combos cannot share item text for that option.
			switch (cboParentsSeniorCitizenFlag.Text) {
				case "Yes":
					bookmarkNavigator.MoveToBookmark("Sch80D2Y");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "No":
					bookmarkNavigator.MoveToBookmark("Sch80D2N");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
				case "Not claiming for Parents":
					bookmarkNavigator.MoveToBookmark("Sch80D2NotClaim");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
					break;
			}
			// 80D amounts for self and family, for senior citizens and for parents, plus the
			// eligible total, are copied as typed. The eligible amount is not derived from the
			// parts here.
			bookmarkNavigator.MoveToBookmark("Sch80D1a");
			bookmarkNavigator.InsertText(this.txtSelfAndFamily.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D1ai");
			bookmarkNavigator.InsertText(this.txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D1aii");
			bookmarkNavigator.InsertText(this.txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(characterFormat);


			bookmarkNavigator.MoveToBookmark("Sch80D1b");
			bookmarkNavigator.InsertText(this.txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D1bi");
			bookmarkNavigator.InsertText(this.txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D1bii");
			bookmarkNavigator.InsertText(this.txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D1biii");
			bookmarkNavigator.InsertText(this.txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2a");
			bookmarkNavigator.InsertText(this.txtParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2ai");
			bookmarkNavigator.InsertText(this.txtHlthInsPremParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2aii");
			bookmarkNavigator.InsertText(this.txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2b");
			bookmarkNavigator.InsertText(this.txtParentsSeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2bi");
			bookmarkNavigator.InsertText(this.txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2bii");
			bookmarkNavigator.InsertText(this.txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D2biii");
			bookmarkNavigator.InsertText(this.txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80D3");
			bookmarkNavigator.InsertText(this.txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(characterFormat);




			//80GA
			j = 0;

			// 80GA donations go to table index 20 from row 3. The serial is in column 1 and table
			// column 0 is not touched. Column 2 joins sheet columns 0 to 4 with two spaces, and
			// sheet columns 5 to 12 fill table columns 3 to 10. Rows are appended only before the
			// last entry, so the template must already hold rows 0 to 3.
			for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[20];
				if (i < (spr80GA_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 1].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Donation Amount
				table[j, 3].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Eligible Donation
				table[j, 4].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 5].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 6].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				//substituent
				table[j, 7].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 8].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 9].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 10].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterFormat);
			}

			// Cash, other-mode, total and eligible totals for 80GA come from their boxes, not from
			// the rows above.
			bookmarkNavigator.MoveToBookmark("Sch80GATotal1");
			bookmarkNavigator.InsertText(this.txtCashDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GATotal2");
			bookmarkNavigator.InsertText(this.txtOthDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GATotal3");
			bookmarkNavigator.InsertText(this.txtAmtDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GATotal4");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationA.Text).ApplyCharacterFormat(characterFormat);

			//80GB
			j = 0;
			// 80GB uses the same layout and append rule as 80GA, written into table index 22.
			for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[22];
				if (i < (spr80GB_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 1].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Donation Amount
				table[j, 3].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Eligible Donation
				table[j, 4].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 5].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 6].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				//substituent
				table[j, 7].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 8].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 9].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 10].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterFormat);
			}

			// The four 80GB totals, as with 80GA.
			bookmarkNavigator.MoveToBookmark("Sch80GBTotal1");
			bookmarkNavigator.InsertText(this.txtCashDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GBTotal2");
			bookmarkNavigator.InsertText(this.txtOthDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GBTotal3");
			bookmarkNavigator.InsertText(this.txtAmtDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GBTotal4");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationB.Text).ApplyCharacterFormat(characterFormat);

			//80GC


			j = 0;
			// 80GC uses the same layout and append rule as 80GA, written into table index 24.
			for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[24];
				if (i < (spr80GC_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 1].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Donation Amount
				table[j, 3].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Eligible Donation
				table[j, 4].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 5].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 6].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				//substituent
				table[j, 7].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 8].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 9].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 10].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterFormat);
			}

			bookmarkNavigator.MoveToBookmark("Sch80GCTotal1");
			bookmarkNavigator.InsertText(this.txtCashDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GCTotal2");
			bookmarkNavigator.InsertText(this.txtOthDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GCTotal3");
			bookmarkNavigator.InsertText(this.txtAmtDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GCTotal4");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationC.Text).ApplyCharacterFormat(characterFormat);




			//80GD


			j = 0;
			// 80GD uses the same layout and append rule as 80GA, written into table index 26.
			for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[26];
				if (i < (spr80GD_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 1].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Donation Amount
				table[j, 3].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Eligible Donation
				table[j, 4].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 5].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 6].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				//substituent
				table[j, 7].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 8].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterFormat);
				//Eligible amount
				table[j, 9].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 10].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterFormat);
			}

			bookmarkNavigator.MoveToBookmark("Sch80GDTotal1");
			bookmarkNavigator.InsertText(this.txtCashDonationd.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GDTotal2");
			bookmarkNavigator.InsertText(this.txtOthDonationD.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GDTotal3");
			bookmarkNavigator.InsertText(this.txtAmtDonationD.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GDTotal4");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationD.Text).ApplyCharacterFormat(characterFormat);

			//80GE

			bookmarkNavigator.MoveToBookmark("Sch80GETotal1");
			// These four values are the overall 80G totals across all donation classes. No detail
			// rows are written for this part.
			bookmarkNavigator.InsertText(this.txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GETotal2");
			bookmarkNavigator.InsertText(this.txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GETotal3");
			bookmarkNavigator.InsertText(this.txtTotalDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GETotal4");
			bookmarkNavigator.InsertText(this.txtTotEligibleDonat80G.Text).ApplyCharacterFormat(characterFormat);
			j = 0;

			//80GGA

			for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++) {
				// 80GGA goes to table index 29 from row 2. Table column 3 joins sheet columns 1 to
				// 5, and table columns 4 to 8 then print sheet columns 2 to 6 individually. Sheet
				// columns 2 to 5 therefore appear twice in each row.
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[29];
				if (i < (spr80GGA_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 1].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 4].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 5].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//donation amount
				table[j, 6].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//eligible amount
				table[j, 7].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 8].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}

			// 80GGA cash, other-mode, total and eligible amounts come from their own boxes.
			bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
			bookmarkNavigator.InsertText(this.txt80GGACash.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
			bookmarkNavigator.InsertText(this.txt80GGAOthMode.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
			bookmarkNavigator.InsertText(this.txt80GGADonation.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
			bookmarkNavigator.InsertText(this.txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterFormat);
			j = 0;

			//80GGC



			for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++) {
				// 80GGC goes to table index 31 from row 4, below four header rows. The serial and
				// sheet columns 0 to 8 fill table columns 0 to 9 straight across.
				j = i + 4;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[31];
				if (i < (spr80GGC_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Cash
				table[j, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Other Mode
				table[j, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//donation amount
				table[j, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//eligible amount
				table[j, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 8].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				//blank
				table[j, 9].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
			}

			// 80GGC totals are copied as typed.
			bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
			bookmarkNavigator.InsertText(this.txt80GGCCash.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
			bookmarkNavigator.InsertText(this.txt80GGCOther.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
			bookmarkNavigator.InsertText(this.txt80GGCTotal.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
			bookmarkNavigator.InsertText(this.txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterFormat);

			j = 0;


			//80DD



			for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++) {
				// 80DD goes to table index 33 from row 3, with the serial and sheet columns 0 to 7
				// in table columns 0 to 8. Rows are appended only before the last entry.
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[33];
				if (i < (spr80DD_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				//Country
				table[j, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//type of individual
				table[j, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//Nature of Disability
				table[j, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Severity of disability
				table[j, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Flat Amount
				table[j, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//TRP Amount
				table[j, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Flat Amount
				table[j, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Total Amount
				table[j, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);

			}
			j = 0;

			//80U

			for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++) {
				// 80U goes to table index 34 from row 3 and uses only five data columns, sheet
				// columns 0 to 4.
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[34];
				if (i < (spr80U_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				//Country
				table[j, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//type of individual
				table[j, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//Nature of Disability
				table[j, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Severity of disability
				table[j, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Total Amount
				table[j, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);

			}
			//80G.....End

			//HRa Calculation
			bookmarkNavigator.MoveToBookmark("HRAWP");
			// HRA values come from column 1 of fixed rows 0 to 8 of the calculation sheet. Nothing
			// looks rows up by label, so the row order there must match this bookmark order.
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("HRARecd");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("HRARentPaid");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterFormat);

			bookmarkNavigator.MoveToBookmark("Salary171");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Bsalary");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("DearAllwnc");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Salary10per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Salary4050per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("HRAAllow");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterFormat);

			//End of HRA

			//Sch80C
			j = 0;
			// 80C details go to table index 36 from row 2, as serial, sheet column 0 and sheet
			// column 1.
			for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[36];
				if (i < (spr80CDetails_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
			}

			//End of sch80C


			//S80DHealthIns1a
			j = 0;
			// Each of the four health insurance sheets (1a, 1b, 2a, 2b) fills its own table,
			// indexes 37 to 40, from row 2, as serial plus sheet columns 0 to 2.
			for (i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[37];
				if (i < (spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}


			//S80DHealthIns1b
			j = 0;
			for (i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[38];
				if (i < (spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}


			//S80DHealthIns2a
			j = 0;
			for (i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[39];
				if (i < (spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}


			//S80DHealthIns2b
			j = 0;
			for (i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[40];
				if (i < (spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}

			//Interest Payable
			j = 0;
			// House property loan interest goes to table index 41 from row 2, with the serial and
			// sheet columns 0 to 6 in table columns 0 to 7.
			for (i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[41];
				if (i < (sprHPInterest_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//Lender's PAN
				table[j, 2].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//total interest
				table[j, 3].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//principal amout outstanding
				table[j, 4].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//interest payable
				table[j, 5].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//interest paid
				table[j, 6].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//interest paid prior
				table[j, 7].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//interest paid currently
				table[j, 8].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
			}
			j = 0;
			// 80E loans go to table index 42 from row 2, with the same seven-column shape as the
			// interest table.
			for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[42];
				if (i < (sprInt80E_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				table[j, 4].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				table[j, 5].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				table[j, 6].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				table[j, 7].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}
			j = 0;
			// 80EE loans go to table index 43 from row 2, with the same shape.
			for (i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[43];
				if (i < (sprInt80EE_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				table[j, 2].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				table[j, 3].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				table[j, 4].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				table[j, 5].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				table[j, 6].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				table[j, 7].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}

			//Sch 80EEA
			bookmarkNavigator.MoveToBookmark("StampValue80EEA");
			// The stamp value sits above the 80EEA table and is written even when the sheet has no
			// rows.
			bookmarkNavigator.InsertText(this.txt80EEAStampValue.Text).ApplyCharacterFormat(characterFormat);
			j = 0;
			// 80EEA loans go to table index 44 from row 3, below three header rows, with the
			// serial and sheet columns 0 to 5 in table columns 0 to 6.
			for (i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 3;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[44];
				if (i < (sprInt80EEA_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//Lender's PAN
				table[j, 2].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//sanction Lender's name
				table[j, 3].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//sanction letter date
				table[j, 4].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Total Interest Amount
				table[j, 5].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Interest on which Deduction is claimed
				table[j, 6].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Amount of Deduction claimed
				table[j, 7].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}

			//Sch 80EEB
			j = 0;
			// 80EEB loans go to table index 45 from row 2 and carry one more column, the vehicle,
			// so sheet columns 0 to 7 fill table columns 1 to 8.
			for (i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; i++) {
				j = i + 2;
				Syncfusion.DocIO.DLS.IWTable table = doc.Sections[0].Tables[45];
				if (i < (sprInt80EEB_Sheet1.NonEmptyRowCount - 1)) {
					table.AddRow(true, true);
				}
				table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				table[j, 1].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				//vehicle
				table[j, 2].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				//Lender's PAN
				table[j, 3].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				//Sanction Letter
				table[j, 4].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				//Sanction Letter Date
				table[j, 5].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				//Total Interest Amount
				table[j, 6].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				//Interest on which Deduction is claimed
				table[j, 7].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				//Amount of Deduction claimed
				table[j, 8].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
			}
			//End of 80EEB, 80EEA

			//Verification
			bookmarkNavigator.MoveToBookmark("VerFullName");
			// The verification block uses its own boxes: txtFullName instead of the name built at
			// the top, and txtVerificationPAN instead of txtPAN.
			bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("VerFatherName");
			bookmarkNavigator.InsertText(this.txtFatherName.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("PAN");
			bookmarkNavigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("VerPlace");
			bookmarkNavigator.InsertText(this.txtFormPlace.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("VerDate");
			bookmarkNavigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("Capacity");
			bookmarkNavigator.InsertText(this.cboCapacity.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TRPName");
			bookmarkNavigator.InsertText(this.txtNameOfTRP.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TRPAmount");
			bookmarkNavigator.InsertText(this.txtTRPAmount.Text).ApplyCharacterFormat(characterFormat);
			bookmarkNavigator.MoveToBookmark("TRPNo");
			bookmarkNavigator.InsertText(this.txtTRPIDNo.Text).ApplyCharacterFormat(characterFormat);

			//sprDeducation part c (shows all default and user entered deduction in the schedule 7B
			for (int row = 0; row <= sprDeduction_Sheet1.NonEmptyRowCount - 1; row++) {
				// Rows with a blank code are skipped. Each other code is mapped to a PartC
				// bookmark by an exact, case-sensitive match. The amount is read from column 2's
				// Value through Val, so text is reduced to its leading number and printed without
				// grouping separators.
				if ((sprDeduction_Sheet1.Cells[row, 0].Text ?? "") != "") {
					var document = "";
					// Most codes get PartC prefixed unchanged. The exceptions are
					// 80CCDEmployeeOrSE, which goes to PartC80CCD1, and 80CCDEmployer, which goes
					// to PartC80CCD2.
					switch (sprDeduction_Sheet1.Cells[row, 0].Text) {
						//80c is hardcoded because, it will be blank or proper value
						case "80C":
							document = "PartC80C";
							break;
						case "80CCC":
							document = "PartC80CCC";
							break;
						case "80CCDEmployeeOrSE":
							document = "PartC80CCD1";
							break;
						case "80CCDEmployer":
							document = "PartC80CCD2";
							break;
						case "80CCD1B":
							document = "PartC80CCD1B";
							break;
						case "80DD":
							document = "PartC80DD";
							break;
						case "80DDB":
							document = "PartC80DDB";
							break;
						case "80E":
							document = "PartC80E";
							break;
						case "80EE":
							document = "PartC80EE";
							break;
						case "80G":
							document = "PartC80G";
							break;
						case "80GG":
							document = "PartC80GG";
							break;
						case "80GGA":
							document = "PartC80GGA";
							break;
						case "80GGC":
							document = "PartC80GGC";
							break;
						case "80TTA":
							document = "PartC80TTA";
							break;
						case "80TTB":
							document = "PartC80TTB";
							break;
						case "80U":
							document = "PartC80U";
							break;
						case "80EEA":
							document = "PartC80EEA";
							break;
						case "80EEB":
							document = "PartC80EEB";
							break;
						case "80D":
							document = "PartC80D";
							break;
					}

					bookmarkNavigator.MoveToBookmark(document);
					bookmarkNavigator.InsertText(Convert.ToString(Microsoft.VisualBasic.Conversion.Val(sprDeduction_Sheet1.Cells[row, 2].Value))).ApplyCharacterFormat(characterFormat);
				}
			}
			// Part C total deduction and total income come from their boxes and are not summed
			// from the rows above.
			bookmarkNavigator.MoveToBookmark("PartCTotalDeduction");
			bookmarkNavigator.InsertText(this.txtTotalDeduction.Text).ApplyCharacterFormat(characterFormat);				
			bookmarkNavigator.MoveToBookmark("PartCTotalIncome");
			bookmarkNavigator.InsertText(this.txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);
			// DateTime.Now.ToString() uses the current culture's general date and time format, so
			// the footer text differs between machine locales.
			if (chkprintdate.Checked) {
				bookmarkNavigator.MoveToBookmark("FooterPrintdate");
				bookmarkNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(characterFormat);
			}

			// Saved under ITRWord in the startup folder as PAN + "ITR1 AY " + year + ".docx", with
			// no separator after the PAN. PAN "P" and year "Y" give "PITR1 AY Y.docx".
			doc.Save(Application.StartupPath + "\\ITRWord\\"  + this.txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
			// ConvertPDF receives the same path without the .docx extension. When PDF is not
			// requested, the saved Word file is handed to Process.Start instead.
			if (chkPDF.Checked) {
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" +  this.txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString());
			} else {
				System.Diagnostics.Process.Start(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
			}

			// Reached only after the save and the PDF or open step have finished.
			this.Cursor = Cursors.Default;
		}
	}
}
