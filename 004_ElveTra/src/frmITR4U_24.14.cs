/*
 * Builds a filled copy of the ITR4-24 Word template from this form's controls. Text and combo-box
 * values go into named bookmarks, and choices become a tick at one of several alternative
 * bookmarks. FarPoint grid sheets are copied row by row into tables of the document's first
 * section, which are picked by position. WordITRPreview does all of this in one linear pass and
 * applies one bold 9-point character format to every inserted run. It stops early when the PAN box
 * is empty; otherwise it saves the result under the startup folder and either opens it or hands
 * its path to TPITRMod1.ConvertPDF.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Microsoft.VisualBasic.MyServices;
using Microsoft.VisualBasic;
using System.ComponentModel.Design;
using FarPoint.Win.Spread.CellType;
using System.CodeDom.Compiler;
using System.Diagnostics.CodeAnalysis;

namespace ElveTra;


public partial class frmITR4U_24 : Form
{
	/// <summary>
	/// Takes no arguments and returns nothing. All input comes from controls on the form and from
	/// TPITRMod1.strAY, and all output is the saved document plus the open or conversion step.
	/// Scalars are located by bookmark name and grids by table index, so this method and the
	/// template file must change together. Inserting or removing a table anywhere before index 44
	/// in the template shifts which grid lands in which table.
	/// </summary>
	private void WordITRPreview()
	{
		// Set before the PAN check so the busy cursor shows at once. Each of the two branches
		// below puts the default cursor back itself.
		base.Cursor = Cursors.WaitCursor;
		// Binary comparison against the empty string, so only a truly empty box stops the run. A
		// box holding only spaces passes, and that text is later used as-is at the start of the
		// saved file name.
		if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
		{
			// Nothing is built or saved on this path. The method ends after the message because
			// the whole rest of the body sits in the else branch.
			Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
			base.Cursor = Cursors.Default;
		}
		else
		{
			// Loads the template from the Report folder beside the executable. The path carries no
			// extension, so the file on disk must be named exactly ITR4-24, and FormatType.Docx
			// tells the library how to read it. All edits below go to this in-memory copy, which
			// is later saved to a different folder, so the template file itself is not rewritten
			// by this method.
			WordDocument wordDocument = new WordDocument(Application.StartupPath + "\\Report\\ITR4-24", FormatType.Docx);
			// One navigator serves the whole method. Each MoveToBookmark repositions it and the
			// following InsertText writes at that bookmark, so every insert must be preceded by
			// the move to its own bookmark.
			BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(wordDocument);
			// Shared format object: it is applied to the result of every InsertText and AppendText
			// below. Changing bold, size or font here changes all inserted text at once, while the
			// template's own text keeps its formatting.
			WCharacterFormat characterFormat = new WCharacterFormat(wordDocument);
			// Bold and 9-point size apply to every inserted value, the tick marks included.
			characterFormat.Bold = true;
			characterFormat.FontSize = 9f;
			characterFormat.FontName = "Times New Roman";
			// Display name for the footer is assembled from the three name boxes. Middle and last
			// are appended with a leading space only when non-empty. Example: first A, middle
			// empty, last B gives 'A B', not 'A  B'. An empty first name with middle M and empty
			// last gives ' M' with a leading space.
			string text = txtFirstName.Text;
			if (Operators.CompareString(txtMiddleName.Text, "", TextCompare: false) != 0)
			{
				text = text + " " + txtMiddleName.Text;
			}
			if (Operators.CompareString(txtLastName.Text, "", TextCompare: false) != 0)
			{
				text = text + " " + txtLastName.Text;
			}
			bookmarksNavigator.MoveToBookmark("FooterName");
			// Footer gets the assembled name, one space and the assessment-year string from
			// TPITRMod1.strAY. The same string later forms part of the saved file name.
			bookmarksNavigator.InsertText(text + " " + TPITRMod1.strAY).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIFirst");
			// Each name part is also written to its own bookmark, unconditionally. An empty middle
			// name therefore inserts an empty run rather than being skipped.
			bookmarksNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIMidd");
			bookmarksNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PILast");
			bookmarksNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIPAN");
			bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIDOB");
			bookmarksNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(characterFormat);
			// The four address boxes map one-to-one, in order, to four address bookmarks, followed
			// by city, country, state and PIN. Country and state come from combo boxes, so their
			// displayed text is written, not an index or code.
			bookmarksNavigator.MoveToBookmark("PIFlat");
			bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIPremises");
			bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIRoad");
			bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIArea");
			bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PICity");
			bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PICountry");
			bookmarksNavigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIState");
			bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIPIN");
			bookmarksNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(characterFormat);
			// Employer category works like a radio group in the template: at most one of nine tick
			// bookmarks is marked, chosen by the combo's position, not its text. Index 0 ticks
			// PIGovt, 4 ticks PIPensionersSG and 8 ticks PINA. SelectedIndex -1 (nothing chosen)
			// or anything above 8 leaves all nine blank. Reordering the combo's items changes
			// which box is ticked without any other change here.
			if (cboEmployerCategory.SelectedIndex == 0)
			{
				bookmarksNavigator.MoveToBookmark("PIGovt");
				// The tick is the single character √ inserted at the bookmark with the shared bold
				// format. Every choice group in this method marks its chosen box the same way.
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 1)
			{
				bookmarksNavigator.MoveToBookmark("PISGovt");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 2)
			{
				bookmarksNavigator.MoveToBookmark("PIPSU");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 3)
			{
				bookmarksNavigator.MoveToBookmark("PIPensionersCG");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 4)
			{
				bookmarksNavigator.MoveToBookmark("PIPensionersSG");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 5)
			{
				bookmarksNavigator.MoveToBookmark("PIPensionersPSU");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 6)
			{
				bookmarksNavigator.MoveToBookmark("PIPensionersOTH");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 7)
			{
				bookmarksNavigator.MoveToBookmark("PIOther");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboEmployerCategory.SelectedIndex == 8)
			{
				bookmarksNavigator.MoveToBookmark("PINA");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Yes/No questions compare the combo text case-sensitively against the exact words Yes
			// and No. Any other text, including an empty box or 'yes' in lower case, ticks neither
			// box.
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("incomeunder139Yes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboSevenProvo.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("incomeunder139No");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// For the threshold questions the amount bookmark beside the Yes box is filled only on
			// Yes. On No or any other text, the amount text box is ignored even if it holds a
			// value.
			if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed1croreYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("amount1");
				bookmarksNavigator.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboDiposited1Crore.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed1croreNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Travel-expense question follows the same rule, with txtTravelExpenses filling
			// amount2 only when the answer is Yes.
			if (Operators.CompareString(cboTravelExpenses.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed2lakhsYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("amount2");
				bookmarksNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboTravelExpenses.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed2lakhsNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Same rule again: Yes ticks exceed1lakhYes and fills amount3 from txtElectric, No
			// ticks only exceed1lakhNo.
			if (Operators.CompareString(cboElectric.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed1lakhYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("amount3");
				bookmarksNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboElectric.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("exceed1lakhNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// A Yes here also fills the representative's name, capacity, address and PAN. On No
			// only the No tick is written, and those four bookmarks stay empty even if the boxes
			// hold text.
			if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("RepresentativeYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("repName");
				bookmarksNavigator.InsertText(txtReprName.Text).ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("repCapacity");
				bookmarksNavigator.InsertText(cboRepCapacity.Text).ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("repAddress");
				bookmarksNavigator.InsertText(txtReprAddress.Text).ApplyCharacterFormat(characterFormat);
				bookmarksNavigator.MoveToBookmark("repPAN");
				bookmarksNavigator.InsertText(mskReprPAN.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboAsseseeRepFlg.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("RepresentativeNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// The self/family flag accepts three texts. Yes ticks Sch80D1Y, No ticks Sch80D1N, and
			// the exact phrase 'Not claiming for Self/ Family', with its space after the slash,
			// ticks Sch80D1NotClaim. The Yes test is written negated with Yes handled in the else,
			// but the outcome is the same three-way choice. Any other text ticks nothing.
			string text2 = cboSeniorCitizenFlag.Text;
			if (!(Operators.CompareString(text2, "Yes", TextCompare: false) == 0))
			{
				if (Operators.CompareString(text2, "No", TextCompare: false) == 0)
				{
					bookmarksNavigator.MoveToBookmark("Sch80D1N");
					bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				}
				else if (Operators.CompareString(text2, "Not claiming for Self/ Family", TextCompare: false) == 0)
				{
					bookmarksNavigator.MoveToBookmark("Sch80D1NotClaim");
					bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				}
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("Sch80D1Y");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Same three-way choice for parents. The third accepted phrase here is 'Not claiming
			// for Parents', which differs from the self/family phrase, so each combo has its own
			// comparison string.
			string text3 = cboParentsSeniorCitizenFlag.Text;
			if (!(Operators.CompareString(text3, "Yes", TextCompare: false) == 0))
			{
				if (Operators.CompareString(text3, "No", TextCompare: false) == 0)
				{
					bookmarksNavigator.MoveToBookmark("Sch80D2N");
					bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				}
				else if (Operators.CompareString(text3, "Not claiming for Parents", TextCompare: false) == 0)
				{
					bookmarksNavigator.MoveToBookmark("Sch80D2NotClaim");
					bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				}
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("Sch80D2Y");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// The 80D amounts are copied as typed and unconditionally, whatever the flags above
			// say. The a/ai/aii and b/bi/bii/biii bookmarks are filled first for self/family and
			// then for parents, each from its own box.
			bookmarksNavigator.MoveToBookmark("Sch80D1a");
			bookmarksNavigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1ai");
			bookmarksNavigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1aii");
			bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1b");
			bookmarksNavigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1bi");
			bookmarksNavigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1bii");
			bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D1biii");
			bookmarksNavigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2a");
			bookmarksNavigator.InsertText(txtParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2ai");
			bookmarksNavigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2aii");
			bookmarksNavigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2b");
			bookmarksNavigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2bi");
			bookmarksNavigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2bii");
			bookmarksNavigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80D2biii");
			bookmarksNavigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
			// Eligible deduction comes from its own text box. Nothing here adds up the amounts
			// written just above, so the form must keep them consistent.
			bookmarksNavigator.MoveToBookmark("Sch80D3");
			bookmarksNavigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(characterFormat);
			// Status: index 0 ticks PII and 1 ticks PIH. Every other index falls to PIF, including
			// -1 when nothing is selected, so this group always ticks exactly one box.
			if (cboStatus.SelectedIndex == 0)
			{
				bookmarksNavigator.MoveToBookmark("PII");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboStatus.SelectedIndex == 1)
			{
				bookmarksNavigator.MoveToBookmark("PIH");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("PIF");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Contact fields are copied as displayed. PIMob2 reads txtMobileNo2, which is the only
			// mobile-number box this method writes.
			bookmarksNavigator.MoveToBookmark("PIEmail");
			bookmarksNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PISTD");
			bookmarksNavigator.InsertText(txtSTDCode.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIPhone");
			bookmarksNavigator.InsertText(txtPhoneNo.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PIMob2");
			bookmarksNavigator.InsertText(txtMobileNo2.Text).ApplyCharacterFormat(characterFormat);
			// The return-filing box is picked by the full combo text, code and description
			// together. Editing the item wording in the combo without updating these case labels
			// leaves every box unticked. The bookmark numbers do not follow the code order: code
			// 17 ticks PIReturnField3, and code 15 ticks PIReturnField9.
			string text4 = cboReturnCode.Text;
			switch (text4)
			{
			case "11-Before due date-139(1)":
				bookmarksNavigator.MoveToBookmark("PIReturnField1");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "12-After due date-139(4)":
				bookmarksNavigator.MoveToBookmark("PIReturnField2");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "13-In Response to Notice-u/s 142(1)":
				bookmarksNavigator.MoveToBookmark("PIReturnField5");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "14-In Response to Notice-u/s 148":
				bookmarksNavigator.MoveToBookmark("PIReturnField6");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "15-u/s 153A":
				bookmarksNavigator.MoveToBookmark("PIReturnField9");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "16-Response to Notice-u/s 153A/153C":
				bookmarksNavigator.MoveToBookmark("PIReturnField8");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "17-Revised Return-139(5)":
				bookmarksNavigator.MoveToBookmark("PIReturnField3");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "18-Response to Notice-u/s 139(9)":
				bookmarksNavigator.MoveToBookmark("PIReturnField4");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			case "20-u/s 119(2)(b)":
				bookmarksNavigator.MoveToBookmark("PIReturnField7");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
				break;
			}
			// Acknowledgement number and due date are written regardless of which return type was
			// ticked above.
			bookmarksNavigator.MoveToBookmark("PIReceiptNo");
			bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("ITRDueDate");
			bookmarksNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(characterFormat);
			// New-regime question: index 0 ticks NewTaxRegimeYes and index 1 ticks
			// NewTaxRegimeYesafter. Any other index, -1 included, ticks NewTaxRegimeNo, so one of
			// the three is always marked.
			if (cboOutNewTax.SelectedIndex == 0)
			{
				bookmarksNavigator.MoveToBookmark("NewTaxRegimeYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboOutNewTax.SelectedIndex == 1)
			{
				bookmarksNavigator.MoveToBookmark("NewTaxRegimeYesafter");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("NewTaxRegimeNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// Date and acknowledgement number share one bookmark, joined by two spaces. When both
			// controls return empty text, only those two spaces are inserted.
			bookmarksNavigator.MoveToBookmark("NewTaxRegimeAckNo");
			bookmarksNavigator.InsertText(mskForm10IEADate.Text + "  " + txtForm10IEAAckNo.Text).ApplyCharacterFormat(characterFormat);
			// Same exact Yes/No rule as the earlier questions. The two dates written after it are
			// copied whatever the answer is.
			if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iYes");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (Operators.CompareString(cboclauseiv7provisio139i.Text, "No", TextCompare: false) == 0)
			{
				bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iNo");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn");
			bookmarksNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("DateOfResponse");
			bookmarksNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(characterFormat);
			// Aadhaar prefers txtAadharNo and falls back to txtAadharId only when the number box
			// is empty, so only one of the two appears. Example: number empty and id X writes X;
			// number N and id X writes N.
			bookmarksNavigator.MoveToBookmark("PIAadhaar");
			bookmarksNavigator.InsertText((Operators.CompareString(txtAadharNo.Text, "", TextCompare: false) != 0) ? txtAadharNo.Text : txtAadharId.Text).ApplyCharacterFormat(characterFormat);
			// Part B values from here on are mostly copied as text, so the document shows exactly
			// what the boxes display, without reformatting or recalculation.
			bookmarksNavigator.MoveToBookmark("PartB1");
			bookmarksNavigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterFormat);
			// Gross salary is computed here. Conversion.Val reads the leading number of each box
			// and treats an empty or non-numeric box as 0. Example: '50000', '2000' and '' give
			// 52000, written as '52000'. The three boxes are also written separately below.
			bookmarksNavigator.MoveToBookmark("SalGross");
			bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalIncome");
			bookmarksNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalPer");
			bookmarksNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(characterFormat);
			// SalProfit receives txtSalLieu while SalPer receives txtSalPer. Box and bookmark
			// names do not pair up one for one, so confirm the pairing in the template before
			// renaming either side.
			bookmarksNavigator.MoveToBookmark("SalProfit");
			bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalAllow");
			bookmarksNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(characterFormat);
			// The 89A relief-claimed amount and net salary come from their boxes. Net salary is
			// not recomputed from the gross figure above.
			bookmarksNavigator.MoveToBookmark("IncomeClaimed89A");
			bookmarksNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalNet");
			bookmarksNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(characterFormat);
			// num is the Word table row index, shared by most grid loops below. Each loop assigns
			// it before use, so its value never carries over from one table to the next.
			short num = 0;
			// Rows 0 to NonEmptyRowCount-1 of the sheet are read by position. With an empty sheet
			// the bound is -1, so the loop body never runs and the template table stays as it was.
			int count = sprSal89A_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count; i = checked(i + 1))
			{
				// The row index is computed as a checked int and narrowed to short for the table
				// indexer. Row 0 is left for the header, so sheet row 0 lands in table row 1.
				num = (short)checked(i + 1);
				// Tables are addressed by position within the first section, so this grid relies
				// on the fourth table of the template.
				IWTable iWTable = wordDocument.Sections[0].Tables[3];
				// A row is appended on every pass here, the first included. The two true arguments
				// ask the library to copy row format and create the new row's cells, so the column
				// indexing below finds cells to write into.
				iWTable.AddRow(true, true);
				// Column 0 gets a running serial number 1, 2, 3 and so on. Columns 1 and 2 get the
				// sheet's first two columns as displayed text. AddParagraph places the text in a
				// new paragraph of the cell.
				iWTable[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable[num, 1].AddParagraph().AppendText(sprSal89A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable[num, 2].AddParagraph().AppendText(sprSal89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
			}
			// Allowance grid goes to Tables[4] with the same pattern, four columns wide: the
			// serial plus sheet columns 0 to 2. num is not reset first because every pass assigns
			// it.
			int count2 = sprSalAllowance_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count2; i = checked(i + 1))
			{
				num = (short)checked(i + 1);
				IWTable iWTable2 = wordDocument.Sections[0].Tables[4];
				iWTable2.AddRow(true, true);
				iWTable2[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable2[num, 1].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable2[num, 2].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable2[num, 3].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}
			// Salary deductions total is summed with Conversion.Val from the three deduction
			// boxes. Example: '50000', '' and '2500' give '52500'. Each box is also written on its
			// own: 16ia to SalStdDed, 16ii to SalEW and 16iii to SalPT.
			bookmarksNavigator.MoveToBookmark("SalDed16");
			bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalStdDed");
			bookmarksNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("incomeundercontry89N");
			bookmarksNavigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Incomeothercounty89A");
			bookmarksNavigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalEW");
			bookmarksNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SalPT");
			bookmarksNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartB2");
			bookmarksNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(characterFormat);
			// House-property type maps indexes out of order. Index 1 ticks self-occupied, 0 ticks
			// let-out and 2 ticks deemed let-out; -1 or any higher index ticks none.
			if (cboHPType.SelectedIndex == 1)
			{
				bookmarksNavigator.MoveToBookmark("chkSelfOccupied");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboHPType.SelectedIndex == 0)
			{
				bookmarksNavigator.MoveToBookmark("chkLetOut");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			else if (cboHPType.SelectedIndex == 2)
			{
				bookmarksNavigator.MoveToBookmark("chkDeemedLetOut");
				bookmarksNavigator.InsertText("√").ApplyCharacterFormat(characterFormat);
			}
			// House-property lines are copied as displayed, and none is derived here. They must
			// already agree with one another on the form.
			bookmarksNavigator.MoveToBookmark("HPGross");
			bookmarksNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("HPLocal");
			bookmarksNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("HPAnnual");
			bookmarksNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("HP30");
			bookmarksNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("HPInterest");
			bookmarksNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("HPArrears");
			bookmarksNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartB3");
			bookmarksNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(characterFormat);
			// Other-sources grid fills Tables[6] starting at row 1. Unlike the two salary grids, a
			// row is added on every pass except the last, so n sheet rows add n-1 table rows. The
			// first data row therefore goes into a row the template already has. Example: 3 sheet
			// rows add 2 rows and fill rows 1, 2 and 3.
			num = 0;
			int count3 = sprOS_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count3; i = checked(i + 1))
			{
				num = (short)checked(i + 1);
				IWTable iWTable3 = wordDocument.Sections[0].Tables[6];
				// The test is true on every pass except the last. With a single sheet row no row
				// is added, and the template's row 1 is filled directly.
				if (i < checked(sprOS_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable3.AddRow(true, true);
				}
				iWTable3[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable3[num, 1].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable3[num, 2].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable3[num, 3].AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}
			bookmarksNavigator.MoveToBookmark("PartB4");
			bookmarksNavigator.InsertText(txtOtherIncom.Text).ApplyCharacterFormat(characterFormat);
			// Deduction and relief amounts tied to other-sources income are copied as displayed.
			bookmarksNavigator.MoveToBookmark("Ded57iia");
			bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ded89Aiia");
			bookmarksNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterFormat);
			// Gross total income comes straight from its text box. The document's Part B heads are
			// not added together here.
			bookmarksNavigator.MoveToBookmark("PartB5");
			bookmarksNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterFormat);
			// Part C is filled from the deduction grid: column 0 holds a section code and column 2
			// the amount.
			int count4 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count4; i = checked(i + 1))
			{
				// Rows with an empty code are skipped before the switch. Blank rows inside the
				// counted range therefore cause neither a bookmark move nor an insert.
				if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", TextCompare: false) != 0)
				{
					string text5 = "";
					string text6 = sprDeduction_Sheet1.Cells[i, 0].Text;
					// Each recognised code maps to a bookmark named PartC plus the code, with two
					// renamings. 80CCDEmployeeOrSE goes to PartC80CCD1, and 80CCDEmployer goes to
					// PartC80CCD2. Matching is exact and case-sensitive.
					switch (text6)
					{
					case "80C":
						text5 = "PartC80C";
						break;
					case "80CCC":
						text5 = "PartC80CCC";
						break;
					case "80CCDEmployeeOrSE":
						text5 = "PartC80CCD1";
						break;
					case "80CCDEmployer":
						text5 = "PartC80CCD2";
						break;
					case "80CCD1B":
						text5 = "PartC80CCD1B";
						break;
					case "80D":
						text5 = "PartC80D";
						break;
					case "80CCG":
						text5 = "PartC80CCG";
						break;
					case "80DD":
						text5 = "PartC80DD";
						break;
					case "80DDB":
						text5 = "PartC80DDB";
						break;
					case "80E":
						text5 = "PartC80E";
						break;
					case "80EE":
						text5 = "PartC80EE";
						break;
					case "80G":
						text5 = "PartC80G";
						break;
					case "80GG":
						text5 = "PartC80GG";
						break;
					case "80GGC":
						text5 = "PartC80GGC";
						break;
					case "80TTB":
						text5 = "PartC80TTB";
						break;
					case "80TTA":
						text5 = "PartC80TTA";
						break;
					case "80U":
						text5 = "PartC80U";
						break;
					case "80EEA":
						text5 = "PartC80EEA";
						break;
					case "80EEB":
						text5 = "PartC80EEB";
						break;
					}
					bookmarksNavigator.MoveToBookmark(text5);
					// The amount is read from the cell's Value rather than its Text and passed
					// through Conversion.Val. It is therefore printed as a plain number without
					// the grid's display formatting. Example: a value of 1500.50 is written as
					// 1500.5. GetObjectValue only copies a boxed value type before the call.
					bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))).ApplyCharacterFormat(characterFormat);
				}
			}
			// Part C totals and the Part D lines are copied from their boxes, one bookmark per box
			// in the order written. Fee234F sits between PartD10 and PartD12.
			bookmarksNavigator.MoveToBookmark("PartCTotalDeduction");
			bookmarksNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartCTotalIncome");
			bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD1");
			bookmarksNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD2");
			bookmarksNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD3");
			bookmarksNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD4");
			bookmarksNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD5");
			bookmarksNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD6");
			bookmarksNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD7");
			bookmarksNavigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD8");
			bookmarksNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD9");
			bookmarksNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD10");
			bookmarksNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Fee234F");
			bookmarksNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD12");
			bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);
			// Advance tax, self-assessment tax, TDS and TCS each get their own line, followed by
			// the total paid, the amount payable and the refund, all as displayed.
			bookmarksNavigator.MoveToBookmark("PartD13");
			bookmarksNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD14");
			bookmarksNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD15");
			bookmarksNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD16");
			bookmarksNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD17");
			bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD18");
			bookmarksNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PartD19");
			bookmarksNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterFormat);
			// PartD20 is the one value in this block normalised with Conversion.Val. An empty or
			// non-numeric box prints '0' instead of nothing. '12,000' prints '12' because Val
			// stops at the comma.
			bookmarksNavigator.MoveToBookmark("PartD20");
			bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtExemptOth.Text))).ApplyCharacterFormat(characterFormat);
			// Schedule BA grid goes to Tables[12] only when the sheet has rows. Column 0 of the
			// table is not written: the serial goes in column 1 and sheet columns 0 to 3 fill
			// table columns 2 to 5.
			num = 0;
			if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
			{
				int count5 = sprSchBA_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= count5; i = checked(i + 1))
				{
					// Data begins at table row 2, so rows 0 and 1 of this table stay as the
					// template has them.
					num = (short)checked(i + 2);
					IWTable iWTable4 = wordDocument.Sections[0].Tables[12];
					// A row is added before every sheet row except the last, so the template must
					// already hold one blank data row at index 2.
					if (i < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
					{
						iWTable4.AddRow(true, true);
					}
					iWTable4[num, 1].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
					iWTable4[num, 2].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
					iWTable4[num, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
					iWTable4[num, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
					iWTable4[num, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
					// Column 6 gets a tick only when the sheet's fifth column reads exactly Yes.
					// Otherwise that cell keeps whatever the template had.
					if (Operators.CompareString(sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", TextCompare: false) == 0)
					{
						iWTable4[num, 6].AddParagraph().AppendText("√").ApplyCharacterFormat(characterFormat);
					}
				}
			}
			// Verification block. The PAN here comes from txtVerificationPAN, not txtPAN, so the
			// two can differ in the output.
			bookmarksNavigator.MoveToBookmark("VerFullName");
			bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("VerFatherName");
			bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("PAN");
			bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("VerPlace");
			bookmarksNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("VerDate");
			bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Capacity");
			bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterFormat);
			// The TRP name, amount and id number are written whether or not they are filled in.
			bookmarksNavigator.MoveToBookmark("TRPName");
			bookmarksNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("TRPAmount");
			bookmarksNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("TRPNo");
			bookmarksNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(characterFormat);
			// num2, num3 and num4 are separate row cursors for three tables. Each starts at 1, so
			// the first matching row fills the template's existing row 1.
			num = 0;
			short num2 = 1;
			short num3 = 1;
			short num4 = 1;
			// First pass over the nature-of-business grid keeps only rows whose column 3 is
			// exactly 44AD. Because the match is exact and case-sensitive, 44ADA rows are not
			// caught here and are left for the next pass.
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				int count6 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= count6; i = checked(i + 1))
				{
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AD", TextCompare: false) == 0)
					{
						num = (short)checked(i + 2);
						IWTable iWTable5 = wordDocument.Sections[0].Tables[14];
						// A row is appended only from the second match on, so n matches add n-1
						// rows. Because AddRow appends at the end, row num2 exists by the time it
						// is written.
						if (num2 > 1)
						{
							iWTable5.AddRow(true, true);
						}
						// The serial is the sheet row number i+1, not the match count, so matches
						// at sheet rows 0 and 2 show serials 1 and 3. Sheet columns 1, 0 and 2 go
						// to table columns 1, 2 and 3, swapping the first two.
						iWTable5[num2, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
						iWTable5[num2, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
						iWTable5[num2, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
						iWTable5[num2, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
						num2 = (short)(num2 + 1);
					}
				}
			}
			// Second pass selects 44ADA rows into Tables[16] with the same rules, using num3 as
			// its cursor.
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				int count7 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= count7; i = checked(i + 1))
				{
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44ADA", TextCompare: false) == 0)
					{
						IWTable iWTable6 = wordDocument.Sections[0].Tables[16];
						if (num3 > 1)
						{
							iWTable6.AddRow(true, true);
						}
						iWTable6[num3, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
						iWTable6[num3, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
						iWTable6[num3, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
						iWTable6[num3, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
						num3 = (short)(num3 + 1);
					}
				}
			}
			// Third pass selects 44AE rows into Tables[18] with num4. The grid is scanned once per
			// code, and a row with any other text in column 3 appears in none of the three tables.
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				int count8 = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= count8; i = checked(i + 1))
				{
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AE", TextCompare: false) == 0)
					{
						IWTable iWTable7 = wordDocument.Sections[0].Tables[18];
						if (num4 > 1)
						{
							iWTable7.AddRow(true, true);
						}
						iWTable7[num4, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
						iWTable7[num4, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
						iWTable7[num4, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
						iWTable7[num4, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
						num = (short)(num + 1);
						num4 = (short)(num4 + 1);
					}
				}
			}
			// Separate 44AE detail grid fills Tables[19] from row 2, with the add-all-but-last row
			// pattern.
			int count9 = spr44AE_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count9; i = checked(i + 1))
			{
				num = (short)checked(i + 2);
				IWTable iWTable8 = wordDocument.Sections[0].Tables[19];
				if (i < checked(spr44AE_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable8.AddRow(true, true);
				}
				// Like the nature-of-business tables, sheet columns 1 and 0 go to table columns 1
				// and 2. Sheet columns 2 to 4 then fill table columns 3 to 5.
				iWTable8[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable8[num, 1].AddParagraph().AppendText(spr44AE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable8[num, 2].AddParagraph().AppendText(spr44AE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable8[num, 3].AddParagraph().AppendText(spr44AE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable8[num, 4].AddParagraph().AppendText(spr44AE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable8[num, 5].AddParagraph().AppendText(spr44AE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
			}
			// Schedule BP lines are copied as displayed. Totals such as txtTotal44AD, txtTotal44AE
			// and txtTotalBP are taken from their boxes rather than summed here.
			bookmarksNavigator.MoveToBookmark("SchBPE1a");
			bookmarksNavigator.InsertText(txtGTOaccount.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE1b");
			bookmarksNavigator.InsertText(txtGTOCash.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE1c");
			bookmarksNavigator.InsertText(txtGTOother.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE2a");
			bookmarksNavigator.InsertText(txtGTO6Per.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE2b");
			bookmarksNavigator.InsertText(txtGTO8Per.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE2c");
			bookmarksNavigator.InsertText(txtTotal44AD.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE3");
			bookmarksNavigator.InsertText(txtGTO44ADA.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE3a");
			bookmarksNavigator.InsertText(txtGTO44ADAaccount.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE3b");
			bookmarksNavigator.InsertText(txtGTO44ADACash.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE3c");
			bookmarksNavigator.InsertText(txtGTO44ADAOther.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE4");
			bookmarksNavigator.InsertText(txt44ADA.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE5");
			bookmarksNavigator.InsertText(txtPIncFrmHVehicles.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE6");
			bookmarksNavigator.InsertText(txtSalaryInterestPaid.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE7");
			bookmarksNavigator.InsertText(txtTotal44AE.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE8");
			bookmarksNavigator.InsertText(txtTotalBP.Text).ApplyCharacterFormat(characterFormat);
			// Financial particulars: liabilities first, then assets, each group ending with its
			// total box. No check is made here that the two totals agree.
			bookmarksNavigator.MoveToBookmark("SchBPE11");
			bookmarksNavigator.InsertText(txtFinPartner.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE12");
			bookmarksNavigator.InsertText(txtFinSecured.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE13");
			bookmarksNavigator.InsertText(txtFinUnsecured.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE14");
			bookmarksNavigator.InsertText(txtFinAdvance.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE15");
			bookmarksNavigator.InsertText(txtFinSundryCre.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE16");
			bookmarksNavigator.InsertText(txtFinLia.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE17");
			bookmarksNavigator.InsertText(txtFinTotCapi.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE18");
			bookmarksNavigator.InsertText(txtFinFixed.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE19");
			bookmarksNavigator.InsertText(txtFinInventory.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE20");
			bookmarksNavigator.InsertText(txtFinDebtors.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE21");
			bookmarksNavigator.InsertText(txtFinBankBalance.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE22");
			bookmarksNavigator.InsertText(txtFinCash.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE23");
			bookmarksNavigator.InsertText(txtFinLoans.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE24");
			bookmarksNavigator.InsertText(txtFinOtherAsset.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("SchBPE25");
			bookmarksNavigator.InsertText(txtFinTotAsset.Text).ApplyCharacterFormat(characterFormat);
			// Exempt-income grid fills Tables[10] from row 1 with the add-all-but-last pattern. It
			// is filled after Tables[19], so fill order here does not follow table order in the
			// template.
			num = 0;
			int count10 = sprExemptIncome_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count10; i = checked(i + 1))
			{
				num = (short)checked(i + 1);
				IWTable iWTable9 = wordDocument.Sections[0].Tables[10];
				if (i < checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable9.AddRow(true, true);
				}
				iWTable9[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable9[num, 1].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable9[num, 2].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable9[num, 3].AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
			}
			// Tax payment grid fills Tables[34] from row 3, leaving rows 0 to 2 untouched. Sheet
			// column 0 is skipped, and columns 1 to 4 fill table columns 1 to 4.
			num = 0;
			int count11 = sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count11; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable10 = wordDocument.Sections[0].Tables[34];
				if (i < checked(sprTaxPayment_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable10.AddRow(true, true);
				}
				iWTable10[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable10[num, 1].AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable10[num, 2].AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable10[num, 3].AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable10[num, 4].AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
			}
			// TCS grid fills Tables[35] from row 3, with sheet columns 0 to 5 in table columns 1
			// to 6. num is not reset before this or the next loops because each pass assigns it.
			int count12 = sprTCS_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count12; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable11 = wordDocument.Sections[0].Tables[35];
				if (i < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable11.AddRow(true, true);
				}
				iWTable11[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable11[num, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
			}
			// TDS on salary fills Tables[36] from row 3, with sheet columns 0 to 3 in table
			// columns 1 to 4.
			int count13 = sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count13; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable12 = wordDocument.Sections[0].Tables[36];
				if (i < checked(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable12.AddRow(true, true);
				}
				iWTable12[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable12[num, 1].AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable12[num, 2].AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable12[num, 3].AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable12[num, 4].AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
			}
			// TDS other than salary fills Tables[37] from row 4, leaving rows 0 to 3 untouched.
			// Sheet columns 0 to 7 fill table columns 1 to 8.
			int count14 = sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count14; i = checked(i + 1))
			{
				num = (short)checked(i + 4);
				IWTable iWTable13 = wordDocument.Sections[0].Tables[37];
				if (i < checked(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable13.AddRow(true, true);
				}
				iWTable13[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 1].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 2].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 3].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 4].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 5].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 6].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 7].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable13[num, 8].AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
			}
			// Tables[38] is filled from row 4. Sheet column 1 is skipped, so sheet columns 0 and 2
			// to 8 fill table columns 1 to 8.
			int count15 = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count15; i = checked(i + 1))
			{
				num = (short)checked(i + 4);
				IWTable iWTable14 = wordDocument.Sections[0].Tables[38];
				if (i < checked(sprTDS26QC_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable14.AddRow(true, true);
				}
				iWTable14[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 1].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 2].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 3].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 4].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 5].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 6].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 7].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				iWTable14[num, 8].AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
			}
			// Accrual details come from fixed cells rather than a loop. Row 0, columns 1 to 5,
			// fills the Div bookmarks, and row 1, columns 1 to 5, fills the US89A bookmarks. The
			// grid must keep this two-row layout for each figure to land in the right place.
			bookmarksNavigator.MoveToBookmark("Div156");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Div166");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Div169");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Div1612");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Div163");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("US89Ai");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("US89Aii");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("US89Aiii");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("US89Aiv");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("US89Av");
			bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterFormat);
			// GST grid fills Tables[21] from row 2, with the serial plus two sheet columns.
			num = 0;
			int count16 = sprGST_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count16; i = checked(i + 1))
			{
				num = (short)checked(i + 2);
				IWTable iWTable15 = wordDocument.Sections[0].Tables[21];
				if (i < checked(sprGST_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable15.AddRow(true, true);
				}
				iWTable15[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable15[num, 1].AddParagraph().AppendText(sprGST_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable15[num, 2].AddParagraph().AppendText(sprGST_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
			}
			// The four donation grids share one layout, starting at row 3. This one, part A, fills
			// Tables[25].
			num = 0;
			int count17 = spr80GA_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count17; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable16 = wordDocument.Sections[0].Tables[25];
				if (i < checked(spr80GA_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable16.AddRow(true, true);
				}
				iWTable16[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				// Table column 1 joins sheet columns 0 to 4 with two spaces each, so empty parts
				// still leave their spaces. Example: N, A, empty, C, P gives 'N  A    C  P'. Sheet
				// columns 5 to 9 then fill table columns 2 to 6.
				iWTable16[num, 1].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable16[num, 2].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable16[num, 3].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable16[num, 4].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				iWTable16[num, 5].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				iWTable16[num, 6].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
			}
			// Part A's cash, other, total and eligible amounts follow its table, copied as
			// displayed.
			bookmarksNavigator.MoveToBookmark("totCash80A");
			bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totOther80A");
			bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totDonation80A");
			bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totEligible80A");
			bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterFormat);
			// Part B uses the same layout in Tables[27] from row 3, followed by its four totals.
			num = 0;
			int count18 = spr80GB_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count18; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable17 = wordDocument.Sections[0].Tables[27];
				if (i < checked(spr80GB_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable17.AddRow(true, true);
				}
				iWTable17[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 1].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 2].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 3].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 4].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 5].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				iWTable17[num, 6].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
			}
			bookmarksNavigator.MoveToBookmark("totCash80B");
			bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totOther80B");
			bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totDonation80B");
			bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totEligible80B");
			bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterFormat);
			// Part C uses the same layout in Tables[29] from row 3.
			num = 0;
			int count19 = spr80GC_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count19; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable18 = wordDocument.Sections[0].Tables[29];
				if (i < checked(spr80GC_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable18.AddRow(true, true);
				}
				iWTable18[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 1].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 2].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 3].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 4].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 5].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				iWTable18[num, 6].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
			}
			bookmarksNavigator.MoveToBookmark("totCash80C");
			bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totOther80C");
			bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totDonation80C");
			bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totEligible80C");
			bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterFormat);
			// Part D uses the same layout in Tables[31] from row 3.
			num = 0;
			int count20 = spr80GD_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count20; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable19 = wordDocument.Sections[0].Tables[31];
				if (i < checked(spr80GD_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable19.AddRow(true, true);
				}
				iWTable19[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 1].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 2].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 3].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 4].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 5].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterFormat);
				iWTable19[num, 6].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterFormat);
			}
			bookmarksNavigator.MoveToBookmark("totCash80D");
			bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totOther80D");
			bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totDonation80D");
			bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("totEligible80D");
			bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterFormat);
			// Grand totals across the four donation parts come from their own boxes, not from
			// adding up the part totals written above.
			bookmarksNavigator.MoveToBookmark("tot80GCash");
			bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("tot80GOther");
			bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("tot80GTot");
			bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("tot80GEligible");
			bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(characterFormat);
			// 80GGC grid fills Tables[41] from row 4, with sheet columns 0 to 6 in table columns 1
			// to 7.
			num = 0;
			int count21 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count21; i = checked(i + 1))
			{
				num = (short)checked(i + 4);
				IWTable iWTable20 = wordDocument.Sections[0].Tables[41];
				if (i < checked(spr80GGC_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable20.AddRow(true, true);
				}
				iWTable20[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable20[num, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
			}
			// 80GGC cash, other, total and eligible amounts are copied as displayed.
			bookmarksNavigator.MoveToBookmark("Sch80GGCCash");
			bookmarksNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80GGCOther");
			bookmarksNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80GGCTotal");
			bookmarksNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Sch80GGCEligible");
			bookmarksNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterFormat);
			// 80DD grid fills Tables[43] from row 3, with sheet columns 0 to 7 in table columns 1
			// to 8.
			num = 0;
			int count22 = spr80DD_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count22; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable21 = wordDocument.Sections[0].Tables[43];
				if (i < checked(spr80DD_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable21.AddRow(true, true);
				}
				iWTable21[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterFormat);
				iWTable21[num, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterFormat);
			}
			// 80U grid fills Tables[44] from row 3, with five sheet columns. This is the highest
			// table index used, so the template's first section needs at least 45 tables.
			num = 0;
			int count23 = spr80U_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= count23; i = checked(i + 1))
			{
				num = (short)checked(i + 3);
				IWTable iWTable22 = wordDocument.Sections[0].Tables[44];
				if (i < checked(spr80U_Sheet1.NonEmptyRowCount - 1))
				{
					iWTable22.AddRow(true, true);
				}
				iWTable22[num, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterFormat);
				iWTable22[num, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterFormat);
				iWTable22[num, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterFormat);
				iWTable22[num, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterFormat);
				iWTable22[num, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterFormat);
				iWTable22[num, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterFormat);
			}
			// The footer print stamp is optional. When ticked it writes a fixed label followed by
			// DateTime.Now in the current culture's default format, so the stamp's appearance can
			// differ between machines.
			if (chkprintdate.Checked)
			{
				bookmarksNavigator.MoveToBookmark("FooterPrintdate");
				bookmarksNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(characterFormat);
			}
			// Saved in the ITRWord folder beside the executable. The name is the PAN followed
			// directly by 'ITR4 AY ' and the year string, with no separator after the PAN.
			// Example: PAN P and year Y give 'PITR4 AY Y.docx'. Nothing in this method creates the
			// folder.
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY + ".docx");
			// With PDF ticked, the same base path without '.docx' is passed to
			// TPITRMod1.ConvertPDF and the Word file is not opened here. Otherwise the saved .docx
			// path is handed to Process.Start.
			if (chkPDF.Checked)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY);
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY + ".docx");
			}
			// Reached after the save and the open or conversion step, and restores the cursor
			// changed at the top of the method.
			base.Cursor = Cursors.Default;
		}
	}
}
