/*
 * Event handlers and helpers for a tax return form: they keep health-insurance deduction totals
 * within limits, switch input fields on and off from the senior-citizen combos, and add grid rows
 * as the user moves past the last cell. They also roll up deduction grids into capital-gains
 * figures and fill a Word template through its bookmarks. FillITRDetails puts rows from
 * IT_TablePrint into dtSal_89A, dtLTCG_Improve and dtESOP. ITRDetailsSheet then sets up the detail
 * grid's columns for the current ITRDetailsTag and calls ITRDetailsLoad, which copies the matching
 * table into that grid. Assessee number, assessment year and the SQL text are shared through
 * TPITRMod1.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		/// <summary>
		/// Builds the parents' senior-citizen total from premium, preventive check-up and medical
		/// expense. Conversion.Val reads leading digits, so blank or non-numeric text counts as 0.
		/// </summary>
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			// The check-up amount is clamped to 5000 before the sum, so an entry of 6000 adds only
			// 5000.
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			// Clamps the sum to 50000: for example 40000 premium plus 6000 check-up (cut to 5000)
			// plus 10000 medical is 55000, which is then stored as 50000.
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		/// <summary>
		/// Switches the self/family inputs between the senior-citizen set and the regular set. Each
		/// set that gets disabled is also zeroed, so a hidden value can't still feed a total.
		/// </summary>
		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			// The comparison is binary, so only the exact text "Yes" matches.
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
			{
				// Medical expense exists only in the senior-citizen set, so it has no regular
				// counterpart to disable.
				txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				txtMedicalExpSlfFamSrCtzn.Enabled = true;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
				return;
			}
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Enabled = true;
				txtPrevHlthChckUpSlfFam.Enabled = true;
				return;
			}
			// Any text other than "Yes" or "No", including an empty selection, disables all five
			// fields and sets every one to 0.
			txtHlthInsPremSlfFamSrCtzn.Enabled = false;
			txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
			txtMedicalExpSlfFamSrCtzn.Enabled = false;
			txtHealthInsPremSlfFam.Enabled = false;
			txtPrevHlthChckUpSlfFam.Enabled = false;
			txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
			txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
			txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
			txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
			txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
		}

		/// <summary>
		/// Same switch for the parents' fields. There is no fallback branch, so text other than
		/// "Yes" or "No" leaves the fields as they are.
		/// </summary>
		private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = true;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
				txtMedicalExpParentsSrCtzn.Enabled = true;
				txtHlthInsPremParents.Enabled = false;
				txtPrevHlthChckUpParents.Enabled = false;
				txtHlthInsPremParents.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = false;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
				txtMedicalExpParentsSrCtzn.Enabled = false;
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
				txtHlthInsPremParents.Enabled = true;
				txtPrevHlthChckUpParents.Enabled = true;
			}
		}

		/// <summary>
		/// Eligible deduction is the sum of the four category totals, clamped for large values: for
		/// example 25000 + 0 + 30000 + 50000 = 105000, which is stored as 100000.
		/// </summary>
		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}
		}

		/// <summary>
		/// Adds a row when the user advances past the last cell, so the grid always has room for
		/// another entry. The checked block makes an overflowing row count throw rather than wrap.
		/// </summary>
		private void sprSchITR2FA2_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprSchITR2FA2_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// Same grow-on-advance behaviour for the FA3 grid.
		/// </summary>
		private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprSchITR2FA3_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// Same grow-on-advance behaviour for the FA4 grid.
		/// </summary>
		private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprSchITR2FA4_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// Same grow-on-advance behaviour for the FAG grid.
		/// </summary>
		private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprITR2SchFAG_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// Closes the LTCG7 panel and sends the total of its grid into the capital-gains grid.
		/// </summary>
		private void btnLTCG7_Click(object sender, EventArgs e)
		{
			pnlLTCG7.Visible = false;
			ButtonCellType buttonCellType = new ButtonCellType();
			double num = 0.0;
			checked
			{
				// Rows are counted as short inside checked, so more than 32767 non-empty rows
				// would throw an OverflowException.
				short num2 = (short)(unchecked((int)sprDeduct7_Sheet1.NonEmptyRowCount) - 1);
				for (short num3 = 0; num3 <= num2; num3++)
				{
					// Sums column 4 of every non-empty row; empty cells count as 0.
					num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct7_Sheet1.Cells[num3, 4].Value));
				}
				buttonCellType.Text = Conversions.ToString(num);
				// Row 92, column 4 of the LTCG grid becomes a button cell whose caption is the
				// total. The same total is also stored as the cell value.
				sprLTCG_Sheet1.Cells[92, 4].CellType = buttonCellType;
				sprLTCG_Sheet1.Cells[92, 4].Value = num;
				// Recomputes the LTCG grid so the new value flows into its dependent figures.
				sprLTCG_Change(null, null);
			}
		}

		/// <summary>
		/// Recomputes each row of the Deduct8 grid and splits column 0 into two running totals.
		/// Both text boxes are zeroed first so that every change rebuilds them from scratch.
		/// </summary>
		private void sprDeduct8_Change(object sender, ChangeEventArgs e)
		{
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
			txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
			checked
			{
				short num = (short)(unchecked((int)sprDeduct8_Sheet1.NonEmptyRowCount) - 1);
				for (short num2 = 0; num2 <= num; num2++)
				{
					// Column 9 gets the smaller of columns 5 and 8; for example 20000 and 15000
					// give 15000.
					sprDeduct8_Sheet1.Cells[num2, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 8].Value))));
					// A zero in column 5 sends the row's column 0 amount to the not-chargeable
					// total. Any other column 5 value adds it to the special-rate total.
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 5].Value)) == 0.0)
					{
						txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 0].Value)));
					}
					else
					{
						txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct8_Sheet1.Cells[num2, 0].Value)));
					}
				}
			}
		}

		/// <summary>
		/// Adds a tenant row when the user advances past the last cell.
		/// </summary>
		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprTenantDetails_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// When column 0 of the edited row holds exactly "AE", columns 1 and 2 are filled with
		/// fixed text.
		/// </summary>
		private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", TextCompare: false))
			{
				sprCG112A_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
				sprCG112A_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
			}
		}

		/// <summary>
		/// Same fixed fill for the 115AD grid when column 0 is exactly "AE".
		/// </summary>
		private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", TextCompare: false))
			{
				sprCG115AD_Sheet1.Cells[e.Row, 1].Text = "INNOTREQUIRD";
				sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "CONSOLIDATED";
			}
		}

		/// <summary>
		/// Enlarges the immovable-asset grid while it has focus; Leave shrinks it back.
		/// </summary>
		private void sprImmovableAsset_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprImmovableAsset);
		}

		private void sprImmovableAsset_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprImmovableAsset);
		}

		private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					SheetView sheetView = sprImmovableAsset_Sheet1;
					sheetView.RowCount++;
				}
			}
		}

		/// <summary>
		/// Records this grid as the active spread in shared state, so code in TPITRMod1 can work on
		/// it.
		/// </summary>
		private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprImmovableAsset;
		}

		/// <summary>
		/// "Saved" mode loads this assessee's stored Sal_89A and LTCG_ImproveIndex rows for the
		/// current year. Any other mode queries AssesseeNo '-1' and gives all three tables copies
		/// of that result.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			string text = strMode;
			if (Operators.CompareString(text, "Saved", TextCompare: false) == 0)
			{
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='Sal_89A'";
				dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='LTCG_ImproveIndex'";
				dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
				return;
			}
			TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2'";
			dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
			// Copy gives each table its own rows, so later edits to one table don't touch the
			// others.
			dtLTCG_Improve = dtSal_89A.Copy();
			dtESOP = dtSal_89A.Copy();
		}
		/// <summary>
		/// Reloads the detail grid from the table chosen by ITRDetailsTag and then recomputes
		/// through sprITRDetails_Change.
		/// </summary>
		private void ITRDetailsLoad()
		{
			// Setting RowCount to 0 and then 2 clears any rows left over from a previous tag.
			sprITRDetails_Sheet1.RowCount = 0;
			sprITRDetails_Sheet1.RowCount = 2;
			txtITRDetails.Text = Conversions.ToString(0);
			string itrDetailsTag = ITRDetailsTag;
			if (Operators.CompareString(itrDetailsTag, "Sal_89A", TextCompare: false) == 0)
			{
				checked
				{
					short num = (short)(unchecked((int)dtSal_89A.Rows.Count) - 1);
					for (short num2 = 0; num2 <= num; num2++)
					{
						// Grows the grid so one blank row always stays after the data. Starting
						// from 2 rows with 3 records: index 1 makes it 3 rows, index 2 makes it 4,
						// leaving row 3 empty.
						if (num2 >= sprITRDetails_Sheet1.RowCount - 1)
						{
							SheetView sheetView = sprITRDetails_Sheet1;
							sheetView.RowCount++;
						}
						sprITRDetails_Sheet1.Cells[num2, 0].Text = dtSal_89A.Rows[num2]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[num2, 1].Text = dtSal_89A.Rows[num2]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[num2, 2].Text = dtSal_89A.Rows[num2]["col3"].ToString();
					}
				}
			}
			else if (Operators.CompareString(itrDetailsTag, "LTCG_ImproveIndex", TextCompare: false) == 0)
			{
				// This branch starts from 4 rows, so up to 2 records load without adding rows.
				sprITRDetails_Sheet1.RowCount = 4;
				checked
				{
					short num = (short)(unchecked((int)dtLTCG_Improve.Rows.Count) - 1);
					for (short num3 = 0; num3 <= num; num3++)
					{
						if (num3 >= sprITRDetails_Sheet1.RowCount - 1)
						{
							SheetView sheetView2 = sprITRDetails_Sheet1;
							sheetView2.RowCount++;
						}
						sprITRDetails_Sheet1.Cells[num3, 0].Text = dtLTCG_Improve.Rows[num3]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[num3, 1].Text = dtLTCG_Improve.Rows[num3]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[num3, 2].Text = dtLTCG_Improve.Rows[num3]["col3"].ToString();
						sprITRDetails_Sheet1.Cells[num3, 3].Text = dtLTCG_Improve.Rows[num3]["col4"].ToString();
					}
				}
			}
			else if (Operators.CompareString(itrDetailsTag, "ESOP", TextCompare: false) == 0)
			{
				checked
				{
					short num = (short)(unchecked((int)dtESOP.Rows.Count) - 1);
					for (short i = 0; i <= num; i++)
					{
						if (i >= sprITRDetails_Sheet1.RowCount - 1)
						{
							SheetView sheetView3 = sprITRDetails_Sheet1;
							sheetView3.RowCount++;
						}
						sprITRDetails_Sheet1.Cells[i, 0].Text = dtESOP.Rows[i]["col1"].ToString();
						sprITRDetails_Sheet1.Cells[i, 1].Text = dtESOP.Rows[i]["col2"].ToString();
						sprITRDetails_Sheet1.Cells[i, 2].Text = dtESOP.Rows[i]["col3"].ToString();
					}
				}
			}
			// Called with null arguments, so that handler must not rely on its sender or event
			// data.
			sprITRDetails_Change(null, null);
		}

		/// <summary>
		/// Sets the detail grid's columns for ITRDetailsTag, places the group box and loads the
		/// data. Columns are set up before ITRDetailsLoad so the loaded text takes the new cell
		/// types.
		/// </summary>
		private void ITRDetailsSheet()
		{
			TextCellType textCellType = new TextCellType();
			NumberCellType numberCellType = new NumberCellType();
			MaskCellType maskCellType = new MaskCellType();
			// Mask for the improvement financial-year column: four digits, a hyphen, then two
			// digits.
			maskCellType.Mask = "####-##";
			// Number cells take whole numbers from -999999999999 to 999999999999.
			numberCellType.MaximumValue = Conversions.ToDouble("999999999999");
			numberCellType.MinimumValue = Conversions.ToDouble("-999999999999");
			numberCellType.DecimalPlaces = 0;
			checked
			{
				// An unrecognised tag keeps 3 columns with their current labels and cell types.
				sprITRDetails_Sheet1.Columns.Count = 3;
				string itrDetailsTag = ITRDetailsTag;
				if (Operators.CompareString(itrDetailsTag, "Sal_89A", TextCompare: false) == 0)
				{
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
					sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
					sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Label = "Country";
					ComboBoxCellType comboBoxCellType = new ComboBoxCellType();
					comboBoxCellType.Items = clsITRItems.arr89ACountryList;
					sprITRDetails_Sheet1.Columns[1].CellType = comboBoxCellType;
					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
				}
				else if (Operators.CompareString(itrDetailsTag, "ESOP", TextCompare: false) == 0)
				{
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Tax Attributed Details";
					sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
					sprITRDetails_Sheet1.Columns[0].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[1].Label = "Date";
					MaskCellType maskCellType2 = new MaskCellType();
					maskCellType2.Mask = "##/##/####";
					sprITRDetails_Sheet1.Columns[1].CellType = maskCellType2;
					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numberCellType;
				}
				else if (Operators.CompareString(itrDetailsTag, "LTCG_ImproveIndex", TextCompare: false) == 0)
				{
					grbITRDetails.Text = "LTCG Improvement Details";
					sprITRDetails_Sheet1.Columns.Count = 4;
					sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
					sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
					sprITRDetails_Sheet1.Columns[1].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
					sprITRDetails_Sheet1.Columns[2].CellType = maskCellType;
					sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
					sprITRDetails_Sheet1.Columns[3].CellType = numberCellType;
					sprITRDetails_Sheet1.Columns[3].Width = 100f;
				}
				grbITRDetails.Size = new Size(540, 196);
				grbITRDetails.Location = new Point(391, 221);
				ITRDetailsLoad();
			}
		}
		/// <summary>
		/// Builds the printable return from the Word template. Each section method fills its
		/// bookmarks in the order called, then the document is saved as Word and either turned into
		/// PDF or opened.
		/// </summary>
		private void WordPrintBySyncfusion()
		{
			// PAN is required because it is part of the output file name.
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
				return;
			}
			this.Cursor = Cursors.WaitCursor;
			string text = Application.StartupPath + "\\Report\\ITR2-24";
			WordDocument wordDocument = new WordDocument(text, FormatType.Docx);
			BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(wordDocument);
			// Two 9pt Times New Roman formats: the first is bold and is passed to every section,
			// and the second is regular and goes only to WordSalary_HP.
			WCharacterFormat wCharacterFormat = new WCharacterFormat(wordDocument);
			WCharacterFormat wCharacterFormat2 = new WCharacterFormat(wordDocument);
			wCharacterFormat.Bold = true;
			wCharacterFormat.FontSize = 9f;
			wCharacterFormat.FontName = "Times New Roman";
			wCharacterFormat2.Bold = false;
			wCharacterFormat2.FontSize = 9f;
			wCharacterFormat2.FontName = "Times New Roman";
			WordGeneralInfo(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordSalary_HP(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument, ref wCharacterFormat2);
			WordCG(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordOS(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordCYLA_BFLA_CFL(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordVIA(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			Word80G_GGA(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordAMT_SI_SPI_PTI(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordFSI_TR(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			Word5A_AL(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordBTI_BTII(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordIT_TDS(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			WordFA(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			Word112A_115AD(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
			if (chkprintdate.Checked)
			{
				// The print stamp goes to the FooterPrintdate bookmark only when the date option
				// is ticked.
				bookmarksNavigator.MoveToBookmark("FooterPrintdate");
				bookmarksNavigator.InsertText("Printed by GalreRen-" + DateTime.Now).ApplyCharacterFormat(wCharacterFormat);
			}
			// The output is named PAN followed by "ITR2 AY" and the assessment year, in the
			// ITRWord folder under the startup path.
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + Conversions.ToString(TPITRMod1.strAY) + ".docx");
			if (chkPDF.Checked)
			{
				// The path is passed without ".docx", so ConvertPDF is handed the base name of the
				// file just saved.
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + Conversions.ToString(TPITRMod1.strAY));
			}
			else
			{
				// Opens the saved document with the application registered for .docx files.
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR2 AY " + Conversions.ToString(TPITRMod1.strAY) + ".docx");
			}
			this.Cursor = Cursors.Default;
		}
	}
}
