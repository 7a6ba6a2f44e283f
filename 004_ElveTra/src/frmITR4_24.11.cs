/*
 * Fills the ITR4 Word template's bookmarks and tables from this form's text boxes, combo boxes and
 * spread sheets, then saves the result as a .docx and either converts it or opens it.
 * WordITRPreview is one long, fixed-order pass. It checks that a PAN is entered, loads the
 * template, and writes single values into named bookmarks and repeating rows into tables picked by
 * their position in the first section. It reads form state only and writes nothing back, except
 * the wait cursor it sets and restores.
 */
#pragma warning disable 108
#pragma warning disable 114

using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Net.Mail;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using FarPoint.CalcEngine;

namespace ElveTra
{
	public partial class frmITR4_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Builds the return document in one pass with no stored state of its own. Every value goes
		/// through one BookmarksNavigator or into a table found by its index in Sections[0].Tables,
		/// and every run uses WCharacterFormat1, which is bold 9-point Times New Roman. Tick boxes
		/// are drawn by inserting "√" at a bookmark picked from a combo box's text or index.
		/// Dropping a bookmark name from the template, or reordering the template's tables, moves
		/// or loses data, because the names and indexes are written literally here.
		/// </summary>
		private void WordITRPreview()
		{
            // The wait cursor is set before any work, so both exits (the PAN guard and the end of
            // the method) have to put it back to Default.
            this.Cursor = Cursors.WaitCursor;            
            // CompareString with TextCompare false is an exact, case-sensitive comparison, and it
            // treats a null string the same as "". An empty PAN stops the method before the
            // template is opened, because the PAN is also part of the output file name.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
				this.Cursor = Cursors.Default;
				return;
			}
			// The template is read from the Report folder under the application's start-up folder,
			// and its file name is passed as "ITR4-24" with no extension. FormatType.Docx tells
			// the library to parse it as Open XML.
			WordDocument WordDocument1 = new WordDocument(Application.StartupPath + @"\Report\ITR4-24", FormatType.Docx);
			BookmarksNavigator BookmarksNavigator1 = new BookmarksNavigator(WordDocument1);
			// WCharacterFormat1 is the one format applied to every inserted run in this method.
			// Changing its font or size here restyles the whole generated return.
			WCharacterFormat WCharacterFormat1 = new WCharacterFormat(WordDocument1);
            WCharacterFormat WCharacterFormat2 = new WCharacterFormat(WordDocument1);
            WCharacterFormat1.Bold = true;
            WCharacterFormat1.FontSize = 9;
            WCharacterFormat1.FontName = "Times New Roman";String strAssNam;
            // Joins the name parts with single spaces and skips empty middle or last names, so
            // that no doubled spaces appear. For example, "FIRST", "", "LAST" becomes "FIRST
            // LAST", and "FIRST", "MID", "" becomes "FIRST MID".
            strAssNam = txtFirstName.Text;
			if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
			{
				strAssNam = strAssNam + " " + txtMiddleName.Text;
			}
			if (Operators.CompareString(txtLastName.Text, "", false) != 0)
			{
				strAssNam = strAssNam + " " + txtLastName.Text;
			}
			// The footer gets the joined name, one space, and the assessment-year string held in
			// TPITRMod1.strAY.
			BookmarksNavigator1.MoveToBookmark("FooterName");
            BookmarksNavigator1.InsertText(strAssNam + " " + TPITRMod1.strAY).ApplyCharacterFormat(WCharacterFormat1);
            // The personal-information bookmarks take the raw control text with no checks, so a
            // blank control inserts an empty run. Masked boxes such as mskDOB pass on whatever
            // Text gives, literal mask characters included.
            BookmarksNavigator1.MoveToBookmark("PIFirst");
            BookmarksNavigator1.InsertText(txtFirstName.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIMidd");
            BookmarksNavigator1.InsertText(txtMiddleName.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PILast");
            BookmarksNavigator1.InsertText(txtLastName.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIPAN");
            BookmarksNavigator1.InsertText(txtPAN.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIDOB");
            BookmarksNavigator1.InsertText(mskDOB.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIFlat");
            BookmarksNavigator1.InsertText(txtAddress1.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIPremises");
            BookmarksNavigator1.InsertText(txtAddress2.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIRoad");
            BookmarksNavigator1.InsertText(txtAddress3.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIArea");
            BookmarksNavigator1.InsertText(txtAddress4.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PICity");
            BookmarksNavigator1.InsertText(txtCity.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PICountry");
            BookmarksNavigator1.InsertText(cboCountry.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIState");
            BookmarksNavigator1.InsertText(cboState.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIPIN");
            BookmarksNavigator1.InsertText(txtPIN.Text).ApplyCharacterFormat(WCharacterFormat1);
            // Ticks exactly one employer-category box for indexes 0 through 8, in the combo's item
            // order. If nothing is selected (index -1), or an index above 8 is chosen, no category
            // box is ticked at all.
            if (cboEmployerCategory.SelectedIndex == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIGovt");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 1)
			{
				BookmarksNavigator1.MoveToBookmark("PISGovt");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 2)
			{
				BookmarksNavigator1.MoveToBookmark("PIPSU");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 3)
			{
				BookmarksNavigator1.MoveToBookmark("PIPensionersCG");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 4)
			{
				BookmarksNavigator1.MoveToBookmark("PIPensionersSG");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 5)
			{
				BookmarksNavigator1.MoveToBookmark("PIPensionersPSU");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 6)
			{
				BookmarksNavigator1.MoveToBookmark("PIPensionersOTH");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 7)
			{
				BookmarksNavigator1.MoveToBookmark("PIOther");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboEmployerCategory.SelectedIndex == 8)
			{
				BookmarksNavigator1.MoveToBookmark("PINA");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			// Yes/No pairs work the same way throughout. An exact "Yes" ticks the Yes bookmark and
			// an exact "No" ticks the No bookmark. Any other text, including an empty combo or
			// "yes" in lower case, leaves both boxes blank.
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("incomeunder139Yes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboSevenProvo.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("incomeunder139No");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			// The amount bookmark is filled only on the Yes branch. A value left in
			// txtDiposited1Crore while the combo says "No" never reaches the document.
			if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed1croreYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("amount1");
                BookmarksNavigator1.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboDiposited1Crore.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed1croreNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed2lakhsYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("amount2");
                BookmarksNavigator1.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboTravelExpenses.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed2lakhsNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed1lakhYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("amount3");
                BookmarksNavigator1.InsertText(txtElectric.Text).ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboElectric.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("exceed1lakhNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			// The representative's name, capacity, address and PAN are written only when the flag
			// is exactly "Yes". With "No", only the No box is ticked and the four bookmarks stay
			// empty.
			if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("RepresentativeYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("repName");
                BookmarksNavigator1.InsertText(txtReprName.Text).ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("repCapacity");
                BookmarksNavigator1.InsertText(cboRepCapacity.Text).ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("repAddress");
                BookmarksNavigator1.InsertText(txtReprAddress.Text).ApplyCharacterFormat(WCharacterFormat1);
                BookmarksNavigator1.MoveToBookmark("repPAN");
                BookmarksNavigator1.InsertText(mskReprPAN.Text).ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboAsseseeRepFlg.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("RepresentativeNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			// This is a three-way choice on the exact combo text. The third value has to match
			// "Not claiming for Self/ Family" character for character, including the space after
			// the slash.
			string switchVar = cboSeniorCitizenFlag.Text;
			if (Operators.CompareString(switchVar, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D1Y");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D1N");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar, "Not claiming for Self/ Family", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D1NotClaim");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			// The same three-way tick for parents. Its third option text differs from the
			// self/family one, so the two blocks cannot share one string comparison.
			string switchVar2 = cboParentsSeniorCitizenFlag.Text;
			if (Operators.CompareString(switchVar2, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D2Y");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar2, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D2N");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar2, "Not claiming for Parents", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("Sch80D2NotClaim");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
            // The Schedule 80D amounts are written as entered, whatever the senior-citizen ticks
            // above say. Both the senior and non-senior rows are filled from their own text boxes,
            // with no cross-check.
            BookmarksNavigator1.MoveToBookmark("Sch80D1a");
            BookmarksNavigator1.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1ai");
            BookmarksNavigator1.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1aii");
            BookmarksNavigator1.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1b");
            BookmarksNavigator1.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1bi");
            BookmarksNavigator1.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1bii");
            BookmarksNavigator1.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D1biii");
            BookmarksNavigator1.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2a");
            BookmarksNavigator1.InsertText(txtParents.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2ai");
            BookmarksNavigator1.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2aii");
            BookmarksNavigator1.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2b");
            BookmarksNavigator1.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2bi");
            BookmarksNavigator1.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2bii");
            BookmarksNavigator1.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D2biii");
            BookmarksNavigator1.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80D3");
            BookmarksNavigator1.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(WCharacterFormat1);
            // Status has two named cases and a catch-all. Index 0 ticks PII, index 1 ticks PIH,
            // and every other index, including -1 when nothing is selected, ticks PIF.
            if (cboStatus.SelectedIndex == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PII");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (cboStatus.SelectedIndex == 1)
			{
				BookmarksNavigator1.MoveToBookmark("PIH");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else
			{
				BookmarksNavigator1.MoveToBookmark("PIF");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			BookmarksNavigator1.MoveToBookmark("PIEmail");
            BookmarksNavigator1.InsertText(txtEmail.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PISTD");
            BookmarksNavigator1.InsertText(txtSTDCode.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIPhone");
            BookmarksNavigator1.InsertText(txtPhoneNo.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIMob2");
            BookmarksNavigator1.InsertText(txtMobileNo2.Text).ApplyCharacterFormat(WCharacterFormat1);
            // The return-filing code is matched on the full combo text, and each match ticks one
            // PIReturnField bookmark. The bookmark numbers do not follow the code order:
            // "17-Revised Return-139(5)" goes to PIReturnField3, while "13-In Response to
            // Notice-u/s 142(1)" goes to PIReturnField5. Text that matches none of the nine
            // strings ticks nothing.
            string switchVar3 = cboReturnCode.Text;
			if (Operators.CompareString(switchVar3, "11-Before due date-139(1)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField1");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "12-After due date-139(4)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField2");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "13-In Response to Notice-u/s 142(1)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField5");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "14-In Response to Notice-u/s 148", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField6");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "15-u/s 153A", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField9");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "16-Response to Notice-u/s 153A/153C", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField8");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "17-Revised Return-139(5)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField3");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "18-Response to Notice-u/s 139(9)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField4");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
			else if (Operators.CompareString(switchVar3, "20-u/s 119(2)(b)", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("PIReturnField7");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
			}
            // The acknowledgement number and due date are copied as plain text. cboITRDueDate.Text
            // is used even if the combo accepts typed entries.
            BookmarksNavigator1.MoveToBookmark("PIReceiptNo");
            BookmarksNavigator1.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("ITRDueDate");
            BookmarksNavigator1.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(WCharacterFormat1);
            // Index 0 and index 1 tick two different "Yes" bookmarks. Any other index, including
            // no selection, ticks NewTaxRegimeNo, so the "No" box is the default outcome.
            if (cboOutNewTax.SelectedIndex == 0)
			{
				BookmarksNavigator1.MoveToBookmark("NewTaxRegimeYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            else if (cboOutNewTax.SelectedIndex == 1)
            {
                BookmarksNavigator1.MoveToBookmark("NewTaxRegimeYesafter");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            else
			{
				BookmarksNavigator1.MoveToBookmark("NewTaxRegimeNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            // Form 10IEA date and acknowledgement number share one bookmark, joined by two spaces.
            // If both are empty, the bookmark gets just those two spaces.
            BookmarksNavigator1.MoveToBookmark("NewTaxRegimeAckNo");
            BookmarksNavigator1.InsertText(mskForm10IEADate.Text + "  " + txtForm10IEAAckNo.Text).ApplyCharacterFormat(WCharacterFormat1);
            if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("clauseiv7provisio139iYes");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
			else if (Operators.CompareString(cboclauseiv7provisio139i.Text, "No", false) == 0)
			{
				BookmarksNavigator1.MoveToBookmark("clauseiv7provisio139iNo");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            BookmarksNavigator1.MoveToBookmark("DateOfFilingOriReturn");
            BookmarksNavigator1.InsertText(txtRetDate.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("DateOfResponse");
            BookmarksNavigator1.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PIAadhaar");
            // Uses the Aadhaar number when txtAadharNo is non-empty, and otherwise falls back to
            // txtAadharId. Only one of the two is ever printed.
            BookmarksNavigator1.InsertText((Operators.CompareString(txtAadharNo.Text, "", false) != 0) ? txtAadharNo.Text : txtAadharId.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartB1");
            BookmarksNavigator1.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalGross");
            // Gross salary is worked out here, not read from a field. Each box is parsed with VB
            // Val, which reads the leading number and gives 0 for empty text, and the three parts
            // are summed. For example, "500000", "" and "20000" give 520000, which is printed as
            // "520000".
            BookmarksNavigator1.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalIncome");
            BookmarksNavigator1.InsertText(txtSal.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalPer");
            BookmarksNavigator1.InsertText(txtSalPer.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalProfit");
            BookmarksNavigator1.InsertText(txtSalLieu.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalAllow");
            BookmarksNavigator1.InsertText(txtSalAllow.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("IncomeClaimed89A");
            BookmarksNavigator1.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalNet");
            BookmarksNavigator1.InsertText(txtSalNet.Text).ApplyCharacterFormat(WCharacterFormat1);
            
            // Each repeating-table block follows the same pattern. The sheet's non-empty row
            // count, minus one, is the last index, and it is cast to short with overflow checking,
            // so a count above 32768 throws OverflowException. With zero rows the last index is -1
            // and the loop body never runs.
            short i = 0;
			short lastIndex = checked((short)(sprSal89A_Sheet1.NonEmptyRowCount - 1));
			short iCnt = 0;
			while (iCnt <= lastIndex)
			{
				i = checked((short)(iCnt + 1));
                // The table is looked up by position on every pass, at index 3 of the first
                // section. Inserting or removing a table earlier in the template shifts which
                // table receives these rows.
                IWTable WTable1 = WordDocument1.Sections[0].Tables[3];
				// This block adds a row for every sheet row and writes to row iCnt + 1, so data
				// starts below row 0. With 3 sheet rows, rows are added three times, and rows 1, 2
				// and 3 are written. Whatever rows the template already held beyond the header
				// stay as they were.
				WTable1.AddRow(true, true);
                // Column 0 gets a 1-based serial number, and the next two columns copy sheet
                // columns 0 and 1 as displayed text.
                IWParagraph i1 = ((WTextBody)WTable1[i, 0]).AddParagraph();
                i1.AppendText(checked(iCnt + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable1[i, 1]).AddParagraph().AppendText(sprSal89A_Sheet1.Cells[checked((int)iCnt), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable1[i, 2]).AddParagraph().AppendText(sprSal89A_Sheet1.Cells[checked((int)iCnt), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCnt = checked((short)unchecked((int)(iCnt + 1)));
			}
			// Table index 4 is filled the same way, with one added row per sheet row, starting at
			// row 1. It copies three sheet columns into table columns 1 to 3 after the serial
			// number.
			short lastIndex_2 = checked((short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
			iCnt = 0;
			while (iCnt <= lastIndex_2)
			{
				i = checked((short)(iCnt + 1));
                IWTable WTable2 = WordDocument1.Sections[0].Tables[4];
				WTable2.AddRow(true, true);
                IWParagraph i2 = ((WTextBody)WTable2[i, 0]).AddParagraph();
                i2.AppendText(checked(iCnt + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable2[i, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[checked((int)iCnt), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable2[i, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[checked((int)iCnt), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable2[i, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[checked((int)iCnt), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCnt = checked((short)unchecked((int)(iCnt + 1)));
			}
            BookmarksNavigator1.MoveToBookmark("SalDed16");
            // The total Section 16 deduction is also derived with Val: the standard, 16(ii) and
            // 16(iii) boxes are summed. Below it, each of the three is also printed on its own
            // under SalStdDed, SalEW and SalPT.
            BookmarksNavigator1.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalStdDed");
            BookmarksNavigator1.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("incomeundercontry89N");
            BookmarksNavigator1.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Incomeothercounty89A");
            BookmarksNavigator1.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalEW");
            BookmarksNavigator1.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SalPT");
            BookmarksNavigator1.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartB2");
            BookmarksNavigator1.InsertText(txtSalIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            // The index order here is not the bookmark order. Index 0 ticks chkLetOut, 1 ticks
            // chkSelfOccupied and 2 ticks chkDeemedLetOut. Any other index leaves all three blank.
            if (cboHPType.SelectedIndex == 1)
			{
				BookmarksNavigator1.MoveToBookmark("chkSelfOccupied");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            else if (cboHPType.SelectedIndex == 0)
            {
                BookmarksNavigator1.MoveToBookmark("chkLetOut");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
            else if (cboHPType.SelectedIndex == 2)
			{
				BookmarksNavigator1.MoveToBookmark("chkDeemedLetOut");
                BookmarksNavigator1.InsertText("√").ApplyCharacterFormat(WCharacterFormat1);
            }
		
			BookmarksNavigator1.MoveToBookmark("HPGross");
            BookmarksNavigator1.InsertText(txtHPRent.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("HPLocal");
            BookmarksNavigator1.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("HPAnnual");
            BookmarksNavigator1.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("HP30");
            BookmarksNavigator1.InsertText(txtHP30.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("HPInterest");
            BookmarksNavigator1.InsertText(txtHpInterest.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("HPArrears");
            BookmarksNavigator1.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartB3");
            BookmarksNavigator1.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// From here on, most table blocks add a row only while iCnt is below the last index.
			// That means one fewer row is added than there are sheet rows, and the last sheet row
			// lands in a data row the template must already contain. With 3 rows on sprOS, two
			// rows are added, and rows 1 to 3 of table 6 are written.
			short lastIndex_3 = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
			iCnt = 0;
			while (iCnt <= lastIndex_3)
			{
				i = checked((short)(iCnt + 1));
                IWTable WTable3 = WordDocument1.Sections[0].Tables[6];
				// The guard compares against NonEmptyRowCount - 1 again instead of lastIndex_3,
				// but the two hold the same value unless the sheet changes during the loop.
				if (iCnt < checked(sprOS_Sheet1.NonEmptyRowCount - 1))
				{
					WTable3.AddRow(true, true);
				}
                IWParagraph i3 = ((WTextBody)WTable3[i, 0]).AddParagraph();
                i3.AppendText(checked(iCnt + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable3[i, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[checked((int)iCnt), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable3[i, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[checked((int)iCnt), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable3[i, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[checked((int)iCnt), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCnt = checked((short)unchecked((int)(iCnt + 1)));
			}
            BookmarksNavigator1.MoveToBookmark("PartB4");
            BookmarksNavigator1.InsertText(txtOtherIncom.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Ded57iia");
            BookmarksNavigator1.InsertText(txtDed57iia.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Ded89Aiia");
            BookmarksNavigator1.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartB5");
            BookmarksNavigator1.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            
            // The deduction grid is walked by int index, not short, so it does not share the short
            // overflow limit of the table loops. Each non-empty row places one amount into a fixed
            // Part C bookmark instead of adding table rows.
            int lastIndex_4 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
			for (int iCount = 0; iCount <= lastIndex_4; iCount = checked(iCount + 1))
			{
				// Rows whose column 0 is empty are skipped entirely, so gaps inside the non-empty
				// range do not cause a bookmark lookup.
				if (Operators.CompareString(sprDeduction_Sheet1.Cells[iCount, 0].Text, "", false) != 0)
				{
					string MergeBookMark = "";
					string switchVar9 = sprDeduction_Sheet1.Cells[iCount, 0].Text;
					// Maps the section code in column 0 to its Part C bookmark name by exact text.
					// Most codes just get the "PartC" prefix, but "80CCDEmployeeOrSE" and
					// "80CCDEmployer" map to PartC80CCD1 and PartC80CCD2.
					if (Operators.CompareString(switchVar9, "80C", false) == 0)
					{
						MergeBookMark = "PartC80C";
					}
					else if (Operators.CompareString(switchVar9, "80CCC", false) == 0)
					{
						MergeBookMark = "PartC80CCC";
					}
					else if (Operators.CompareString(switchVar9, "80CCDEmployeeOrSE", false) == 0)
					{
						MergeBookMark = "PartC80CCD1";
					}
					else if (Operators.CompareString(switchVar9, "80CCDEmployer", false) == 0)
					{
						MergeBookMark = "PartC80CCD2";
					}
					else if (Operators.CompareString(switchVar9, "80CCD1B", false) == 0)
					{
						MergeBookMark = "PartC80CCD1B";
					}
					else if (Operators.CompareString(switchVar9, "80D", false) == 0)
					{
						MergeBookMark = "PartC80D";
					}
					else if (Operators.CompareString(switchVar9, "80CCG", false) == 0)
					{
						MergeBookMark = "PartC80CCG";
					}
					else if (Operators.CompareString(switchVar9, "80DD", false) == 0)
					{
						MergeBookMark = "PartC80DD";
					}
					else if (Operators.CompareString(switchVar9, "80DDB", false) == 0)
					{
						MergeBookMark = "PartC80DDB";
					}
					else if (Operators.CompareString(switchVar9, "80E", false) == 0)
					{
						MergeBookMark = "PartC80E";
					}
					else if (Operators.CompareString(switchVar9, "80EE", false) == 0)
					{
						MergeBookMark = "PartC80EE";
					}
					else if (Operators.CompareString(switchVar9, "80G", false) == 0)
					{
						MergeBookMark = "PartC80G";
					}
					else if (Operators.CompareString(switchVar9, "80GG", false) == 0)
					{
						MergeBookMark = "PartC80GG";
					}
					else if (Operators.CompareString(switchVar9, "80GGC", false) == 0)
					{
						MergeBookMark = "PartC80GGC";
					}
					else if (Operators.CompareString(switchVar9, "80TTB", false) == 0)
					{
						MergeBookMark = "PartC80TTB";
					}
					else if (Operators.CompareString(switchVar9, "80TTA", false) == 0)
					{
						MergeBookMark = "PartC80TTA";
					}
					else if (Operators.CompareString(switchVar9, "80U", false) == 0)
					{
						MergeBookMark = "PartC80U";
					}
					else if (Operators.CompareString(switchVar9, "80EEA", false) == 0)
					{
						MergeBookMark = "PartC80EEA";
					}
					else if (Operators.CompareString(switchVar9, "80EEB", false) == 0)
					{
						MergeBookMark = "PartC80EEB";
					}
                    // If two rows carry the same section code, both insert at the same bookmark,
                    // one after the other, in sheet order.
                    BookmarksNavigator1.MoveToBookmark(MergeBookMark);
                    // The amount comes from column 2's Value, not its Text. It goes through Val
                    // and back to a string, so the template gets a plain number without the
                    // display formatting the cell may show. For example, a value of 150000 prints
                    // as "150000".
                    BookmarksNavigator1.InsertText(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[iCount, 2].Value)))).ApplyCharacterFormat(WCharacterFormat1);
				}
			}
            BookmarksNavigator1.MoveToBookmark("PartCTotalDeduction");
            BookmarksNavigator1.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartCTotalIncome");
            BookmarksNavigator1.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD1");
            BookmarksNavigator1.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD2");
            BookmarksNavigator1.InsertText(txt87A.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD3");
            BookmarksNavigator1.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD4");
            BookmarksNavigator1.InsertText(txtEducationCess.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD5");
            BookmarksNavigator1.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD6");
            BookmarksNavigator1.InsertText(txtRelief89.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD7");
            BookmarksNavigator1.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD8");
            BookmarksNavigator1.InsertText(txtInterest234A.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD9");
            BookmarksNavigator1.InsertText(txtInterest234B.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD10");
            BookmarksNavigator1.InsertText(txtInterest234C.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Fee234F");
            BookmarksNavigator1.InsertText(txtInterest234F.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD12");
            BookmarksNavigator1.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD13");
            BookmarksNavigator1.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD14");
            BookmarksNavigator1.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD15");
            BookmarksNavigator1.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD16");
            BookmarksNavigator1.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD17");
            BookmarksNavigator1.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD18");
            BookmarksNavigator1.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD19");
            BookmarksNavigator1.InsertText(txtRefund.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PartD20");
            // PartD20 is normalised through Val the same way, so an empty box prints "0" instead
            // of nothing.
            BookmarksNavigator1.InsertText(Conversions.ToString(Conversion.Val(txtExemptOth.Text))).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// The count check before this loop means it runs only when the sheet has rows. Table
			// index 12 starts writing at column 1, not 0, and column 1 holds the serial.
			if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
			{
				short lastIndex_7 = checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1));
				iCnt = 0;
				while (iCnt <= lastIndex_7)
				{
					// Data rows start at row 2 here, so two rows sit above them in the template.
					// For sheet row 0, i is 2; for sheet row 4, i is 6.
					i = checked((short)(iCnt + 2));
                    IWTable WTable9 = WordDocument1.Sections[0].Tables[12];
					if (iCnt < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
					{
						WTable9.AddRow(true, true);
					}
                    ((WTextBody)WTable9[i, 1]).AddParagraph().AppendText(checked(iCnt + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                    ((WTextBody)WTable9[i, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[checked((int)iCnt), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                    ((WTextBody)WTable9[i, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[checked((int)iCnt), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                    ((WTextBody)WTable9[i, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[checked((int)iCnt), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                    ((WTextBody)WTable9[i, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[checked((int)iCnt), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
					
					// Column 6 is ticked only when sheet column 4 reads exactly "Yes". Otherwise
					// the cell is left as the template has it.
					if (Operators.CompareString(sprSchBA_Sheet1.Cells[checked((int)iCnt), 4].Text, "Yes", false) == 0)
					{
                        ((WTextBody)WTable9[i, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(WCharacterFormat1);
                    }
					iCnt = checked((short)unchecked((int)(iCnt + 1)));
				}
			}
            BookmarksNavigator1.MoveToBookmark("VerFullName");
            BookmarksNavigator1.InsertText(txtFullName.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("VerFatherName");
            BookmarksNavigator1.InsertText(txtFatherName.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("PAN");
            BookmarksNavigator1.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("VerPlace");
            BookmarksNavigator1.InsertText(txtFormPlace.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("VerDate");
            BookmarksNavigator1.InsertText(mskFormDate.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Capacity");
            BookmarksNavigator1.InsertText(cboCapacity.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("TRPName");
            BookmarksNavigator1.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("TRPAmount");
            BookmarksNavigator1.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("TRPNo");
            BookmarksNavigator1.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(WCharacterFormat1);
            
            // j, k and l are separate 1-based write positions for the 44AD, 44ADA and 44AE tables.
            // Each advances only on a matching row, so the three tables fill independently from
            // one scan of the nature-of-business sheet per table.
            i = 0;
			short j = 1;
			short k;
			short l;
			k = 1;
			l = 1;
			int iCount2 = 0;
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				short lastIndex_12 = checked((short)(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
				for (iCount2 = 0; iCount2 <= lastIndex_12; iCount2 = checked(iCount2 + 1))
				{
					// Only rows whose column 3 is exactly "44AD" go to table 14. The serial
					// written is the sheet row number plus one, not the match count, so matches in
					// sheet rows 0 and 2 print serials 1 and 3 in table rows 1 and 2.
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[iCount2, 3].Text, "44AD", false) == 0)
					{
                        i = checked((short)(iCount2 + 2));
                        IWTable WTable15 = WordDocument1.Sections[0].Tables[14];
						// The first match fills row 1, which the template already provides, and
						// each later match adds a row first. The table therefore grows by the
						// number of matches minus one.
						if (j > 1)
						{
							WTable15.AddRow(true, true);
						}
                        ((WTextBody)WTable15[j, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable15[j, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable15[j, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable15[j, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                        j = checked((short)(j + 1));
					}
				}
			}
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				short lastIndex_13 = checked((short)(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
				for (iCount2 = 0; iCount2 <= lastIndex_13; iCount2 = checked(iCount2 + 1))
				{
					// This is the same scan with "44ADA" and counter k, writing into table 16.
					// Because the match is exact, a "44AD" row is never picked up here, and a
					// "44ADA" row is never picked up by the scan above.
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[iCount2, 3].Text, "44ADA", false) == 0)
					{
                        IWTable WTable17 = WordDocument1.Sections[0].Tables[16];
						if (k > 1)
						{
							WTable17.AddRow(true, true);
						}
                        ((WTextBody)WTable17[k, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable17[k, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable17[k, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable17[k, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                        k = checked((short)(k + 1));
					}
				}
			}
			if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
			{
				short lastIndex_15 = checked((short)(sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
				for (iCount2 = 0; iCount2 <= lastIndex_15; iCount2 = checked(iCount2 + 1))
				{
					// The same scan for "44AE" into table 18, counted by l. It also increments i,
					// but the rows here are addressed only through l.
					if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[iCount2, 3].Text, "44AE", false) == 0)
					{
                        IWTable WTable19 = WordDocument1.Sections[0].Tables[18];
						if (l > 1)
						{
							WTable19.AddRow(true, true);
						}
                        ((WTextBody)WTable19[l, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable19[l, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable19[l, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                        ((WTextBody)WTable19[l, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iCount2, 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                        i = checked((short)(i + 1));
                        l = checked((short)(l + 1));
					}
				}
			}
			
			// The spread sheet spr44AE feeds table 19 starting at row 2. Table column 1 takes
			// sheet column 1 and table column 2 takes sheet column 0, so the first two sheet
			// columns swap places, and the rest copy in order.
			short lastIndex_17 = checked((short)(spr44AE_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_17)
			{
				i = checked((short)(iCount2 + 2));
                IWTable WTable20 = WordDocument1.Sections[0].Tables[19];
				if (iCount2 < checked(spr44AE_Sheet1.NonEmptyRowCount - 1))
				{
					WTable20.AddRow(true, true);
				}
                ((WTextBody)WTable20[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable20[i, 1]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable20[i, 2]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable20[i, 3]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable20[i, 4]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable20[i, 5]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
            // The turnover, presumptive-income and financial-particulars bookmarks are copied
            // straight from their text boxes. No totals are recomputed here, so the printed sums
            // are only as current as the form's own calculations.
            BookmarksNavigator1.MoveToBookmark("SchBPE1a");
            BookmarksNavigator1.InsertText(txtGTOaccount.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE1b");
            BookmarksNavigator1.InsertText(txtGTOCash.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE1c");
            BookmarksNavigator1.InsertText(txtGTOother.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE2a");
            BookmarksNavigator1.InsertText(txtGTO6Per.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE2b");
            BookmarksNavigator1.InsertText(txtGTO8Per.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE2c");
            BookmarksNavigator1.InsertText(txtTotal44AD.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE3");
            BookmarksNavigator1.InsertText(txtGTO44ADA.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE3a");
            BookmarksNavigator1.InsertText(txtGTO44ADAaccount.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE3b");
            BookmarksNavigator1.InsertText(txtGTO44ADACash.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE3c");
            BookmarksNavigator1.InsertText(txtGTO44ADAOther.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE4");
            BookmarksNavigator1.InsertText(txt44ADA.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE5");
            BookmarksNavigator1.InsertText(txtPIncFrmHVehicles.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE6");
            BookmarksNavigator1.InsertText(txtSalaryInterestPaid.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE7");
            BookmarksNavigator1.InsertText(txtTotal44AE.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE8");
            BookmarksNavigator1.InsertText(txtTotalBP.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE11");
            BookmarksNavigator1.InsertText(txtFinPartner.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE12");
            BookmarksNavigator1.InsertText(txtFinSecured.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE13");
            BookmarksNavigator1.InsertText(txtFinUnsecured.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE14");
            BookmarksNavigator1.InsertText(txtFinAdvance.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE15");
            BookmarksNavigator1.InsertText(txtFinSundryCre.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE16");
            BookmarksNavigator1.InsertText(txtFinLia.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE17");
            BookmarksNavigator1.InsertText(txtFinTotCapi.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE18");
            BookmarksNavigator1.InsertText(txtFinFixed.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE19");
            BookmarksNavigator1.InsertText(txtFinInventory.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE20");
            BookmarksNavigator1.InsertText(txtFinDebtors.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE21");
            BookmarksNavigator1.InsertText(txtFinBankBalance.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE22");
            BookmarksNavigator1.InsertText(txtFinCash.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE23");
            BookmarksNavigator1.InsertText(txtFinLoans.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE24");
            BookmarksNavigator1.InsertText(txtFinOtherAsset.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("SchBPE25");
            BookmarksNavigator1.InsertText(txtFinTotAsset.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// Exempt income goes to table 10 from row 1, with a row added for all but the last
			// sheet row. The template is expected to hold at least one data row after the header.
			short lastIndex_26 = checked((short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_26)
			{
				i = checked((short)(iCount2 + 1));
                IWTable WTable26 = WordDocument1.Sections[0].Tables[10];
				if (iCount2 < checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1))
				{
					WTable26.AddRow(true, true);
				}
                ((WTextBody)WTable26[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable26[i, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable26[i, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable26[i, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
            i = 0;
			// Tax payments start at row 3 of table 34, below three template rows. Sheet column 0
			// is not printed; table columns 1 to 4 take sheet columns 1 to 4.
			short lastIndex_27 = checked((short)(sprTaxPayment_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_27)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable27 = WordDocument1.Sections[0].Tables[34];
				if (iCount2 < checked(sprTaxPayment_Sheet1.NonEmptyRowCount - 1))
				{
					WTable27.AddRow(true, true);
				}
                ((WTextBody)WTable27[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable27[i, 1]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable27[i, 2]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable27[i, 3]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable27[i, 4]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
			// TCS rows go to table 35, also from row 3. Six sheet columns, 0 to 5, are copied
			// after the serial.
			short lastIndex_28 = checked((short)(sprTCS_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_28)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable28 = WordDocument1.Sections[0].Tables[35];
				if (iCount2 < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
				{
					WTable28.AddRow(true, true);
				}
                ((WTextBody)WTable28[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable28[i, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
			
			// TDS-on-salary rows go to table 36 from row 3, with sheet columns 0 to 3 in table
			// columns 1 to 4.
			short lastIndex_29 = checked((short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_29)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable29 = WordDocument1.Sections[0].Tables[36];
				if (iCount2 < checked(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1))
				{
					WTable29.AddRow(true, true);
				}
                ((WTextBody)WTable29[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable29[i, 1]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable29[i, 2]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable29[i, 3]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable29[i, 4]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
			
			// TDS on other income starts at row 4 of table 37, below four template rows, and
			// copies eight sheet columns into table columns 1 to 8.
			short lastIndex_30 = checked((short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_30)
			{
				i = checked((short)(iCount2 + 4));
                IWTable WTable30 = WordDocument1.Sections[0].Tables[37];
				if (iCount2 < checked(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1))
				{
					WTable30.AddRow(true, true);
				}
                ((WTextBody)WTable30[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 1]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 2]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 3]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 4]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 5]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 6]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 7]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable30[i, 8]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
			// The 26QC rows also start at row 4, in table 38. Sheet column 1 is not printed, so
			// table column 1 takes sheet column 0, and table columns 2 to 8 take sheet columns 2
			// to 8.
			short lastIndex_31 = checked((short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_31)
			{
				i = checked((short)(iCount2 + 4));
                IWTable WTable31 = WordDocument1.Sections[0].Tables[38];
				if (iCount2 < checked(sprTDS26QC_Sheet1.NonEmptyRowCount - 1))
				{
					WTable31.AddRow(true, true);
				}
                ((WTextBody)WTable31[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 1]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 2]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 3]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 4]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 5]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 6]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 7]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable31[i, 8]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[checked((int)iCount2), 8].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            // The accrual grid is read at fixed cells with no row-count check. Row 0, columns 1 to
            // 5, fills the Div bookmarks, and row 1, columns 1 to 5, fills the US89A bookmarks.
            // Both rows have to exist in the sheet.
            BookmarksNavigator1.MoveToBookmark("Div156");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Div166");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Div169");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Div1612");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Div163");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("US89Ai");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("US89Aii");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("US89Aiii");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("US89Aiv");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("US89Av");
            BookmarksNavigator1.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// GST rows go to table 21 from row 2 and copy two sheet columns after the serial.
			short lastIndex_32 = checked((short)(sprGST_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_32)
			{
				i = checked((short)(iCount2 + 2));
                IWTable WTable32 = WordDocument1.Sections[0].Tables[21];
				if (iCount2 < checked(sprGST_Sheet1.NonEmptyRowCount - 1))
				{
					WTable32.AddRow(true, true);
				}
                ((WTextBody)WTable32[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable32[i, 1]).AddParagraph().AppendText(sprGST_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable32[i, 2]).AddParagraph().AppendText(sprGST_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
			}
            i = 0;
			// The four donation blocks for 80G (tables 25, 27, 29 and 31) share this shape. Rows
			// start at index 3, and table column 1 joins sheet columns 0 to 4 with two spaces
			// between each, so empty parts still leave their separators. Sheet columns 5 to 9 go
			// to table columns 2 to 6.
			short lastIndex_33 = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_33)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable33 = WordDocument1.Sections[0].Tables[25];
				if (iCount2 < checked(spr80GA_Sheet1.NonEmptyRowCount - 1))
				{
					WTable33.AddRow(true, true);
				}
                ((WTextBody)WTable33[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 1]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 0].Text + "  " + spr80GA_Sheet1.Cells[checked((int)iCount2), 1].Text + "  " + spr80GA_Sheet1.Cells[checked((int)iCount2), 2].Text + "  " + spr80GA_Sheet1.Cells[checked((int)iCount2), 3].Text + "  " + spr80GA_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 8].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable33[i, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[checked((int)iCount2), 9].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            // Each donation block is followed by its four totals: cash, other, total and eligible.
            // They are copied from text boxes, not summed from the rows written above.
            BookmarksNavigator1.MoveToBookmark("totCash80A");
            BookmarksNavigator1.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totOther80A");
            BookmarksNavigator1.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totDonation80A");
            BookmarksNavigator1.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totEligible80A");
            BookmarksNavigator1.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// Second donation block: spr80GB into table 27, in the same column layout and with the
			// same row offset of 3.
			short lastIndex_34 = checked((short)(spr80GB_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_34)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable34 = WordDocument1.Sections[0].Tables[27];
				if (iCount2 < checked(spr80GB_Sheet1.NonEmptyRowCount - 1))
				{
					WTable34.AddRow(true, true);
				}
                ((WTextBody)WTable34[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 1]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 0].Text + "  " + spr80GB_Sheet1.Cells[checked((int)iCount2), 1].Text + "  " + spr80GB_Sheet1.Cells[checked((int)iCount2), 2].Text + "  " + spr80GB_Sheet1.Cells[checked((int)iCount2), 3].Text + "  " + spr80GB_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 8].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable34[i, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[checked((int)iCount2), 9].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            BookmarksNavigator1.MoveToBookmark("totCash80B");
            BookmarksNavigator1.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totOther80B");
            BookmarksNavigator1.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totDonation80B");
            BookmarksNavigator1.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totEligible80B");
            BookmarksNavigator1.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// Third donation block: spr80GC into table 29, laid out the same way.
			short lastIndex_35 = checked((short)(spr80GC_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_35)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable35 = WordDocument1.Sections[0].Tables[29];
				if (iCount2 < checked(spr80GC_Sheet1.NonEmptyRowCount - 1))
				{
					WTable35.AddRow(true, true);
				}
                ((WTextBody)WTable35[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 1]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 0].Text + "  " + spr80GC_Sheet1.Cells[checked((int)iCount2), 1].Text + "  " + spr80GC_Sheet1.Cells[checked((int)iCount2), 2].Text + "  " + spr80GC_Sheet1.Cells[checked((int)iCount2), 3].Text + "  " + spr80GC_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 8].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable35[i, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[checked((int)iCount2), 9].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            BookmarksNavigator1.MoveToBookmark("totCash80C");
            BookmarksNavigator1.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totOther80C");
            BookmarksNavigator1.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totDonation80C");
            BookmarksNavigator1.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totEligible80C");
            BookmarksNavigator1.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// Fourth donation block: spr80GD into table 31. The cash-total box that follows is
			// spelled txtCashDonationd with a lower-case d, unlike its siblings.
			short lastIndex_36 = checked((short)(spr80GD_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_36)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable36 = WordDocument1.Sections[0].Tables[31];
				if (iCount2 < checked(spr80GD_Sheet1.NonEmptyRowCount - 1))
				{
					WTable36.AddRow(true, true);
				}
                ((WTextBody)WTable36[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 1]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 0].Text + "  " + spr80GD_Sheet1.Cells[checked((int)iCount2), 1].Text + "  " + spr80GD_Sheet1.Cells[checked((int)iCount2), 2].Text + "  " + spr80GD_Sheet1.Cells[checked((int)iCount2), 3].Text + "  " + spr80GD_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 8].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable36[i, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[checked((int)iCount2), 9].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            BookmarksNavigator1.MoveToBookmark("totCash80D");
            BookmarksNavigator1.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totOther80D");
            BookmarksNavigator1.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totDonation80D");
            BookmarksNavigator1.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("totEligible80D");
            BookmarksNavigator1.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(WCharacterFormat1);
            // The overall 80G totals are also copied from their own text boxes, not added up from
            // the four block totals.
            BookmarksNavigator1.MoveToBookmark("tot80GCash");
            BookmarksNavigator1.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("tot80GOther");
            BookmarksNavigator1.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("tot80GTot");
            BookmarksNavigator1.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("tot80GEligible");
            BookmarksNavigator1.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// Political-contribution rows go to table 41 from row 4, copying seven sheet columns
			// after the serial.
			short lastIndex_37 = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_37)
			{
				i = checked((short)(iCount2 + 4));
                IWTable WTable37 = WordDocument1.Sections[0].Tables[41];
				if (iCount2 < checked(spr80GGC_Sheet1.NonEmptyRowCount - 1))
				{
					WTable37.AddRow(true, true);
				}
                ((WTextBody)WTable37[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable37[i, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            BookmarksNavigator1.MoveToBookmark("Sch80GGCCash");
            BookmarksNavigator1.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80GGCOther");
            BookmarksNavigator1.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80GGCTotal");
            BookmarksNavigator1.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(WCharacterFormat1);
            BookmarksNavigator1.MoveToBookmark("Sch80GGCEligible");
            BookmarksNavigator1.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(WCharacterFormat1);
            i = 0;
			// 80DD rows go to table 43 from row 3, copying eight sheet columns after the serial.
			short lastIndex_38 = checked((short)(spr80DD_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_38)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable38 = WordDocument1.Sections[0].Tables[43];
				if (iCount2 < checked(spr80DD_Sheet1.NonEmptyRowCount - 1))
				{
					WTable38.AddRow(true, true);
				}
                ((WTextBody)WTable38[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 5].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 6].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable38[i, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[checked((int)iCount2), 7].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
			i = 0;
			// 80U rows go to table 44 from row 3, copying five sheet columns after the serial.
			short lastIndex_39 = checked((short)(spr80U_Sheet1.NonEmptyRowCount - 1));
			iCount2 = 0;
			while (iCount2 <= lastIndex_39)
			{
				i = checked((short)(iCount2 + 3));
                IWTable WTable39 = WordDocument1.Sections[0].Tables[44];
				if (iCount2 < checked(spr80U_Sheet1.NonEmptyRowCount - 1))
				{
					WTable39.AddRow(true, true);
				}
                ((WTextBody)WTable39[i, 0]).AddParagraph().AppendText(checked(iCount2 + 1).ToString()).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable39[i, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[checked((int)iCount2), 0].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable39[i, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[checked((int)iCount2), 1].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable39[i, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[checked((int)iCount2), 2].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable39[i, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[checked((int)iCount2), 3].Text).ApplyCharacterFormat(WCharacterFormat1);
                ((WTextBody)WTable39[i, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[checked((int)iCount2), 4].Text).ApplyCharacterFormat(WCharacterFormat1);
				iCount2 = checked((short)unchecked((int)(iCount2 + 1)));
            }
            // The print stamp is added only when the checkbox is ticked. DateTime.Now.ToString()
            // uses the current culture's default date and time format, so the stamp's look follows
            // the machine's regional settings.
            if (chkprintdate.Checked)
            {
                BookmarksNavigator1.MoveToBookmark("FooterPrintdate");
                BookmarksNavigator1.InsertText("Printed by GalreRen-" + System.DateTime.Now.ToString()).ApplyCharacterFormat(WCharacterFormat1);
                
            }
            // The output file name puts the PAN directly before "ITR4", with no separator. For
            // example, PAN "X" and year "Y" give "ITRWord\XITR4 AY Y.docx" under the start-up
            // folder. A save with the same PAN and year overwrites the earlier file.
            WordDocument1.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            // With the PDF box ticked, the same base path without ".docx" is handed to
            // TPITRMod1.ConvertPDF. Otherwise the saved .docx is passed to Process.Start to be
            // opened.
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                System.Diagnostics.Process.Start(@Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }            
            // The cursor is restored only on this normal path. This is the second of the two
            // Default resets that pair with the WaitCursor set at the start.
            this.Cursor = Cursors.Default;
        }		
	}
}
