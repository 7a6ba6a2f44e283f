/*
 * Fills the general-information part of a Word tax-return template from the values on this form.
 * One shared BookmarksNavigator is moved to each named bookmark in turn, and the text is inserted
 * with the caller's character format. Choices such as return code, residential status and yes/no
 * questions become a "√" at one of several bookmarks. Rows from two grid sheets are copied into
 * the third and fourth tables of the first section, and rows are appended as needed. The caller
 * must pass a document already loaded with a template that has these bookmarks and tables, and a
 * navigator bound to that same document.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.CodeDom.Compiler;
using System.Windows.Forms;
using System.Xml.XPath;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		/// <summary>
		/// Writes every personal-information field in one pass and returns nothing. Each value goes
		/// in with InsertText at the current bookmark, so the bookmark names must match the
		/// template exactly. The document is used only to reach the tables that the grid rows fill.
		/// Calling this twice on one document inserts the values a second time and appends more
		/// table rows.
		/// </summary>
		private void WordGeneralInfo(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// The full name joins only the non-empty parts with single spaces. For example, first
			// "Ravi", middle "" and last "Kumar" give "Ravi Kumar", with no double space.
			string fullName = txtFirstName.Text;
			if (Strings.Len(txtMiddleName.Text) != 0)
			{
				fullName += " " + txtMiddleName.Text;
			}
			if (Strings.Len(txtLastName.Text) != 0)
			{
				fullName += " " + txtLastName.Text;
			}
			// The joined name goes to the footer bookmark. The three name parts are also written
			// to their own bookmarks below.
			bookmarkNavigator.MoveToBookmark("strFooter");
			bookmarkNavigator.InsertText(fullName).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIFirst");
			bookmarkNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIMidd");
			bookmarkNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PILast");
			bookmarkNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIPAN");
			bookmarkNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIFlat");
			bookmarkNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIPremises");
			bookmarkNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterformat);
			// Status index 0 ticks PII and writes an empty string at PIH. Any other index,
			// including -1 when nothing is selected, ticks PIH and leaves PII empty. Exactly one
			// of the two marks is set.
			if (cboStatus.SelectedIndex == 0)
			{
				bookmarkNavigator.MoveToBookmark("PII");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("PIH");
				bookmarkNavigator.InsertText("").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIH");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				bookmarkNavigator.MoveToBookmark("PII");
				bookmarkNavigator.InsertText("").ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("PIRoad");
			bookmarkNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIArea");
			bookmarkNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PICity");
			bookmarkNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PICountry");
			bookmarkNavigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIState");
			bookmarkNavigator.InsertText(cboState.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIPIN");
			bookmarkNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PISTD");
			bookmarkNavigator.InsertText(txtSTDCode.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIPhone");
			bookmarkNavigator.InsertText(txtPhoneNo.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIMob1");
			bookmarkNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIMob2");
			bookmarkNavigator.InsertText(txtMobileNo2.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIEmail1");
			bookmarkNavigator.InsertText(txtEmail1.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIEmail2");
			bookmarkNavigator.InsertText(txtEmail2.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIDOB");
			bookmarkNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIAdhar");
			bookmarkNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(characterformat);
			// The return code is matched as an exact, case-sensitive string. The matches map as
			// follows: 11→Field1, 12→Field2, 17→Field3, 20→Field4, 18→Field5, 13→Field6,
			// 14→Field7, 16→Field8 and 19→Field9. Text that matches none of these, such as a blank
			// or edited entry, ticks no return-type box.
			string returnCode = cboReturnCode.Text;
			if (Operators.CompareString(returnCode, "11-On or Before due date-139(1)", false) != 0)
			{
				if (Operators.CompareString(returnCode, "12-After due date-139(4)", false) != 0)
				{
					if (Operators.CompareString(returnCode, "13-In Response to Notice-u/s 142(1)", false) != 0)
					{
						if (Operators.CompareString(returnCode, "14-In Response to Notice-u/s 148", false) != 0)
						{
							if (Operators.CompareString(returnCode, "16-Response to Notice-u/s 153C r/w153A", false) != 0)
							{
								if (Operators.CompareString(returnCode, "17-Revised Return-139(5)", false) != 0)
								{
									if (Operators.CompareString(returnCode, "18-Response to Notice-u/s 139(9)", false) != 0)
									{
										if (Operators.CompareString(returnCode, "20-u/s 119(2)(b)", false) != 0)
										{
											// Code 19 is tested only after every other code has
											// failed to match, so it sits at the bottom of the
											// chain. It is still a plain exact match.
											if (Operators.CompareString(returnCode, "19-Modified Return-92CD", false) == 0)
											{
												bookmarkNavigator.MoveToBookmark("PIReturnField9");
												bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
											}
										}
										else
										{
											bookmarkNavigator.MoveToBookmark("PIReturnField4");
											bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
										}
									}
									else
									{
										bookmarkNavigator.MoveToBookmark("PIReturnField5");
										bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
									}
								}
								else
								{
									bookmarkNavigator.MoveToBookmark("PIReturnField3");
									bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
								}
							}
							else
							{
								bookmarkNavigator.MoveToBookmark("PIReturnField8");
								bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
							}
						}
						else
						{
							bookmarkNavigator.MoveToBookmark("PIReturnField7");
							bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
						}
					}
					else
					{
						bookmarkNavigator.MoveToBookmark("PIReturnField6");
						bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
					}
				}
				else
				{
					bookmarkNavigator.MoveToBookmark("PIReturnField2");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIReturnField1");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// These four fields are copied as shown in their controls. The masked date boxes pass
			// their displayed text, literals included.
			bookmarkNavigator.MoveToBookmark("PIReciptNo");
			bookmarkNavigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("NewRegime");
			bookmarkNavigator.InsertText(cboOutNewTax.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIRevisedDate");
			bookmarkNavigator.InsertText(mskRetDate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIResponceDate");
			bookmarkNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(characterformat);
			// The status text "HUF" selects a separate set of residential-status bookmarks. This
			// set has no sub-resident choice and no non-resident details. This test reads the
			// status text, while the tick near the top read the selected index.
			if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
			{
				string hufResStatus = cboResStatus.Text;
				// For HUF, "Resident", "Non-Resident" and "R-NOR" each tick one bookmark. Any
				// other text ticks none.
				if (Operators.CompareString(hufResStatus, "Resident", false) != 0)
				{
					if (Operators.CompareString(hufResStatus, "Non-Resident", false) != 0)
					{
						if (Operators.CompareString(hufResStatus, "R-NOR", false) == 0)
						{
							bookmarkNavigator.MoveToBookmark("ResStatusRNOR");
							bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
						}
					}
					else
					{
						bookmarkNavigator.MoveToBookmark("ResStatusNonRes");
						bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
					}
				}
				else
				{
					bookmarkNavigator.MoveToBookmark("ResStatusResi");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
			}
			else
			{
				// For any status other than HUF, the residential status decides which bookmarks
				// get the sub-choice tick and which get the non-resident details.
				string resStatus = cboResStatus.Text;
				if (Operators.CompareString(resStatus, "Resident", false) != 0)
				{
					if (Operators.CompareString(resStatus, "Non-Resident", false) != 0)
					{
						if (Operators.CompareString(resStatus, "R-NOR", false) == 0)
						{
							// For R-NOR, sub-resident index 0 ticks PIRNOR1 and index 1 ticks
							// PIRNOR2. Any other index, such as -1 when nothing is chosen, ticks
							// neither.
							if (cboSubResident.SelectedIndex == 0)
							{
								bookmarkNavigator.MoveToBookmark("PIRNOR1");
								bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
							}
							else if (cboSubResident.SelectedIndex == 1)
							{
								bookmarkNavigator.MoveToBookmark("PIRNOR2");
								bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
							}
						}
					}
					else
					{
						// Only the non-resident branch fills the jurisdiction, TIN and period
						// bookmarks. The second TIN box supplies the preceding-year bookmark. For
						// every other status these bookmarks are left as they are in the template.
						bookmarkNavigator.MoveToBookmark("PINonResident");
						bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
						bookmarkNavigator.MoveToBookmark("PINonResidentJuriOfresi");
						bookmarkNavigator.InsertText(cboNonResJuri.Text).ApplyCharacterFormat(characterformat);
						bookmarkNavigator.MoveToBookmark("PINonResidentTIN");
						bookmarkNavigator.InsertText(txtNonResTIN.Text).ApplyCharacterFormat(characterformat);
						bookmarkNavigator.MoveToBookmark("NonResiTotPriod");
						bookmarkNavigator.InsertText(txtNonResPeriod.Text).ApplyCharacterFormat(characterformat);
						bookmarkNavigator.MoveToBookmark("NonResiPreceYear");
						bookmarkNavigator.InsertText(txtNonResTIN2.Text).ApplyCharacterFormat(characterformat);
					}
				}
				else if (cboSubResident.SelectedIndex == 0)
				{
					// "Resident" uses the same sub-resident index rule as R-NOR, but with PIRes1
					// and PIRes2.
					bookmarkNavigator.MoveToBookmark("PIRes1");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
				else if (cboSubResident.SelectedIndex == 1)
				{
					bookmarkNavigator.MoveToBookmark("PIRes2");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
			}
			// Only the exact text "Yes" ticks the Yes bookmark. Blank, "No" or any other text
			// ticks PI115HNo.
			if (Operators.CompareString(cboBenefitUs115HFlg.Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("PI115HYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PI115HNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			if (Operators.CompareString(cboFiiFpiFlag.Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("PIFPIYesNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIFPIYesNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("PISEBIAckNo");
			bookmarkNavigator.InsertText(txtsebiRegnNo.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PILEINo");
			bookmarkNavigator.InsertText(txtLEINumber.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PILEIDate");
			bookmarkNavigator.InsertText(mskLEIDate.Text).ApplyCharacterFormat(characterformat);
			// Civil-code index 0 ticks Yes. Every other index, including no selection, ticks No.
			if (cboCivilCode.SelectedIndex == 0)
			{
				bookmarkNavigator.MoveToBookmark("PIGovernedByYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIGovernedByNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("PIReprName");
			bookmarkNavigator.InsertText(txtReprName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIReprCap");
			bookmarkNavigator.InsertText(cboRepCapacity.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIReprAdd");
			bookmarkNavigator.InsertText(txtReprAddress.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("PIReprPAN");
			bookmarkNavigator.InsertText(mskReprPAN.Text).ApplyCharacterFormat(characterformat);
			// The representative details above are written whether or not this answer is "Yes".
			// The answer only chooses which box is ticked.
			if (Operators.CompareString(cboRep.Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("PIReturnYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIReturnNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// NonEmptyRowCount decides both the Yes/No tick and how many director rows are copied.
			// A sheet with zero rows ticks PIhNo and leaves the table untouched.
			if (sprDirector_Sheet1.NonEmptyRowCount > 0)
			{
				bookmarkNavigator.MoveToBookmark("PIhYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				// The table is found by position: the third table of the first section. Reordering
				// the template's tables would send this data into the wrong table.
				IWTable directorTable = document.Sections[0].Tables[2];
				// Inside checked, any integer overflow in the row arithmetic throws
				// OverflowException instead of wrapping.
				checked
				{
					for (int i = 0; i <= sprDirector_Sheet1.NonEmptyRowCount - 1; i++)
					{
						// Template row 1 must already exist, because data starts at row 1 (grid
						// row i goes to table row i+1). One row is appended for each grid row
						// except the last. For example, with 3 rows, rows are appended at i=0 and
						// i=1, and rows 1 to 3 are filled.
						int row = i + 1;
						if (i < sprDirector_Sheet1.NonEmptyRowCount - 1)
						{
							directorTable.AddRow(true, true);
						}
						// AddParagraph adds a new paragraph after whatever the cell already holds.
						// Each of the five columns copies the grid cell at the same column index.
						IWTextBody cell0 = (IWTextBody)directorTable[row, 0];
						cell0.AddParagraph().AppendText(sprDirector_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell1 = (IWTextBody)directorTable[row, 1];
						cell1.AddParagraph().AppendText(sprDirector_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell2 = (IWTextBody)directorTable[row, 2];
						cell2.AddParagraph().AppendText(sprDirector_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell3 = (IWTextBody)directorTable[row, 3];
						cell3.AddParagraph().AppendText(sprDirector_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell4 = (IWTextBody)directorTable[row, 4];
						cell4.AddParagraph().AppendText(sprDirector_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
					}
				}
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("PIhNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// The unlisted-share block follows the same pattern as the director block: the tick
			// depends on the non-empty row count, and no row is written when the count is zero.
			if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
			{
				bookmarkNavigator.MoveToBookmark("unlistedYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				// The fourth table of the first section is used, again found by position in the
				// template.
				IWTable unlistedTable = document.Sections[0].Tables[3];
				checked
				{
					for (int j = 0; j <= sprUnlisted_Sheet1.NonEmptyRowCount - 1; j++)
					{
						// Data starts at table row 4, so rows 0 to 4 must already exist in the
						// template. For example, 2 grid rows fill table rows 4 and 5 after one row
						// is appended.
						int row2 = j + 4;
						if (j < sprUnlisted_Sheet1.NonEmptyRowCount - 1)
						{
							unlistedTable.AddRow(true, true);
						}
						// Table column 0 is never written. Table columns 1 to 13 take grid columns
						// 0 to 12, with grid columns 0 and 1 merged into one cell.
						IWTextBody cell1 = (IWTextBody)unlistedTable[row2, 1];
						// Grid columns 0 and 1 are joined as "first(second)". For example, "ABC
						// Ltd" and "Equity" become "ABC Ltd(Equity)". The late-bound concatenation
						// is then converted back to a string.
						cell1.AddParagraph().AppendText(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(sprUnlisted_Sheet1.Cells[j, 0].Text + "(", sprUnlisted_Sheet1.Cells[j, 1].Text), ")"))).ApplyCharacterFormat(characterformat);
						IWTextBody cell2 = (IWTextBody)unlistedTable[row2, 2];
						cell2.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell3 = (IWTextBody)unlistedTable[row2, 3];
						cell3.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell4 = (IWTextBody)unlistedTable[row2, 4];
						cell4.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell5 = (IWTextBody)unlistedTable[row2, 5];
						cell5.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell6 = (IWTextBody)unlistedTable[row2, 6];
						cell6.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell7 = (IWTextBody)unlistedTable[row2, 7];
						cell7.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell8 = (IWTextBody)unlistedTable[row2, 8];
						cell8.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell9 = (IWTextBody)unlistedTable[row2, 9];
						cell9.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell10 = (IWTextBody)unlistedTable[row2, 10];
						cell10.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 10].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell11 = (IWTextBody)unlistedTable[row2, 11];
						cell11.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 11].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell12 = (IWTextBody)unlistedTable[row2, 12];
						cell12.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 12].Text).ApplyCharacterFormat(characterformat);
						IWTextBody cell13 = (IWTextBody)unlistedTable[row2, 13];
						cell13.AddParagraph().AppendText(sprUnlisted_Sheet1.Cells[j, 13].Text).ApplyCharacterFormat(characterformat);
					}
				}
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("unlistedNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// The three nested questions (deposit, travel and electricity) are written only when
			// the outer answer is "Yes". Each one ticks Yes and writes its amount, or ticks No.
			// When the outer answer is anything else, only ReturnIncomeNo is ticked and the nested
			// bookmarks stay as the template left them.
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("ReturnIncomeYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0)
				{
					bookmarkNavigator.MoveToBookmark("OneCroreYes");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
					bookmarkNavigator.MoveToBookmark("oneCroreAmt");
					bookmarkNavigator.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(characterformat);
				}
				else
				{
					bookmarkNavigator.MoveToBookmark("OneCroreNo");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
				// This comparison passes true for text compare, so "yes" or "YES" also counts as
				// Yes here. The neighbouring questions require the exact case.
				if (Operators.CompareString(cboTravelExpenses.Text, "Yes", true) == 0)
				{
					bookmarkNavigator.MoveToBookmark("twoLackYes");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
					bookmarkNavigator.MoveToBookmark("twoLackAmt");
					bookmarkNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(characterformat);
				}
				else
				{
					bookmarkNavigator.MoveToBookmark("twoLackNo");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
				if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
				{
					bookmarkNavigator.MoveToBookmark("oneLackYes");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
					bookmarkNavigator.MoveToBookmark("oneLackAmt");
					bookmarkNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(characterformat);
				}
				else
				{
					bookmarkNavigator.MoveToBookmark("oneLackNo");
					bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
				}
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("ReturnIncomeNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// This question is written independently of the earlier answers. An exact "Yes" ticks
			// the Yes bookmark, and anything else ticks the No bookmark.
			if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
			{
				bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// The notice number goes to the PIDIN bookmark as the last write. Nothing is saved
			// here, so the caller must save or convert the document afterwards.
			bookmarkNavigator.MoveToBookmark("PIDIN");
			bookmarkNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(characterformat);
		}
	}
}
