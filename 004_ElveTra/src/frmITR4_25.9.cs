/*
 * Event handlers for an ITR-4 entry form. Grids grow by one row when the user advances past the
 * end. A click on a grid records it in the shared TPITRMod1.activeSpread, so module code can act
 * on the grid last clicked. Each edit in a grid recomputes a running total from one column into a
 * text box. One combo box turns a group of related inputs on or off. AcknowledgementPreview fills
 * bookmarks in a Word template from the form's fields, saves the result per PAN, and then either
 * converts it to PDF or starts the saved file.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
	public partial class frmITR4_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// AcknowledgementPreview reads these name, address, return-code and income controls, and
		/// copies their Text into the acknowledgement bookmarks as entered.
		/// </summary>
		internal virtual TextBox txtAddress2 { get; set; }
		internal virtual ComboBox cboState { get; set; }
		internal virtual TextBox txtAddress4 { get; set; }
		internal virtual TextBox txtPIN { get; set; }
		internal virtual TextBox txtCity { get; set; }
		internal virtual TextBox txtAddress3 { get; set; }
		internal virtual TextBox txtAddress1 { get; set; }
		internal virtual TextBox txtLastName { get; set; }
		internal virtual TextBox txtMiddleName { get; set; }
		internal virtual TextBox txtFirstName { get; set; }
		internal virtual ComboBox cboReturnCode { get; set; }
		internal virtual TextBox txtAcknowNo { get; set; }
		internal virtual TextBox txtGrossTotalIncome { get; set; }
		internal virtual TextBox txtTotalIncome { get; set; }
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction { get; set; }
		/// <summary>
		/// With AdvanceNext true, the user has moved forward past the current cell. Adding a row
		/// keeps entry going instead of stopping at the sheet's last row; for example, 5 rows
		/// become 6.
		/// </summary>
		private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80DHealthIns2b_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// Only records the grid; the shared activeSpread is left for other module code to act on.
		/// </summary>
		private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns2b;
		}
		/// <summary>
		/// Same row-growth rule as the other Advance handlers, applied to this grid's sheet.
		/// </summary>
		private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprInt80EEB_Sheet1.RowCount += 1;
			}
		}
		private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprInt80EEA_Sheet1.RowCount += 1;
			}
		}
		private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprInt80EE_Sheet1.RowCount += 1;
			}
		}
		private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprInt80E_Sheet1.RowCount += 1;
			}
		}
		/// <summary>
		/// Every MouseDown handler below overwrites the same shared field, so the last grid clicked
		/// wins.
		/// </summary>
		private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80E;
		}

		private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EE;
		}

		private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EEA;
		}

		private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EEB;
		}

		/// <summary>
		/// Rebuilds the total from scratch rather than adjusting it, so edits, clears and deletions
		/// all give a correct sum. The box is emptied first, then Val of each row's column 6 is
		/// added to Val of the running text. Val reads only a leading number and gives 0 for empty
		/// cells. For example, cells 1000, empty and "250" give "1000", "1000" and then "1250".
		/// </summary>
		private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80E.Text = "";
			object TPARow;
			// With no non-empty rows, loopTo is -1, the loop never runs, and the total box stays
			// empty rather than showing 0.
			var loopTo = (short)(sprInt80E_Sheet1.NonEmptyRowCount - 1);
			// The row counter is a boxed object that is converted to double for the test, to short
			// for the increment and to int for the cell index. It still visits rows 0 through
			// loopTo in order.
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80EE.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80EEA.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80EEB.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		/// <summary>
		/// Same summation over column 6, written to txttotHPInt. Unlike the EditChange handler, it
		/// does not copy the total on to txtHpInterest.
		/// </summary>
		private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txttotHPInt.Text = "";
			object TPARow;
			var loopTo = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprHPInterest_Sheet1.RowCount += 1;
			}
		}

		private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHPInterest;
		}
		private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80CDetails_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// Sums column 0 instead of column 6, because this grid keeps its amount in its first
		/// column.
		/// </summary>
		private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80C.Text = "";
			object TPARow;
			var loopTo = (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[Conversions.ToInteger(TPARow), 0].Value));
		}

		private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80CDetails;
		}

		/// <summary>
		/// Repeats the Change summation on editor notifications, so the total is also recomputed
		/// while a cell is being edited. Any change to the Change handler needs the same change
		/// here.
		/// </summary>
		private void sprInt80E_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80E.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80E_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EE_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EE.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EEA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EEA.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		private void sprInt80EEB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EEB.Text = "";
			object TPARow;
			var loopTo = (short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
		}

		/// <summary>
		/// Besides rebuilding txttotHPInt, this handler also fills txtHpInterest from that total.
		/// </summary>
		private void sprHPInterest_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txttotHPInt.Text = "";
			object TPARow;
			var loopTo = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[Conversions.ToInteger(TPARow), 6].Value));
			// Passing the total through Val again means an empty total, when there are no rows,
			// shows as "0" in txtHpInterest.
			txtHpInterest.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text));
		}

		/// <summary>
		/// Recomputed only when the LTCG box changes. A later edit to txtGrossTotalIncome alone
		/// does not refresh it. For example, 500000 plus 20000 gives "520000", and an empty box
		/// counts as 0.
		/// </summary>
		private void txtLTCG112A_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
		}

		/// <summary>
		/// The health-insurance grids keep their amount in column 2. This sums it into the matching
		/// premium box, using the same clear-then-accumulate pattern.
		/// </summary>
		private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHealthInsPremSlfFam.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		/// <summary>
		/// Matches spr80DHealthIns1a_Change so the premium total also follows in-editor changes.
		/// Keep the two in step.
		/// </summary>
		private void spr80DHealthIns1a_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHealthInsPremSlfFam.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void pnlH_Paint(object sender, PaintEventArgs e)
		{
		}

		private void txtAddress3_TextChanged(object sender, EventArgs e)
		{
		}

		private void spr80DHealthIns1b_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void spr80DHealthIns2a_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		private void spr80DHealthIns2b_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			object TPARow;
			var loopTo = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
			for (TPARow = 0; Conversions.ToDouble(TPARow) <= loopTo; TPARow = Conversions.ToShort(Conversions.ToDouble(TPARow) + 1))
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[Conversions.ToInteger(TPARow), 2].Value));
		}

		/// <summary>
		/// Points the shared activeSpread at this grid; the handlers below do the same for theirs.
		/// </summary>
		private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSalAllowance;
		}

		private void sprOS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS;
		}

		private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprExemptIncome;
		}

		private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchBA;
		}

		private void spr44AE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr44AE;
		}

		private void sprNatureOfBusiness_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprNatureOfBusiness;
		}

		private void sprGST_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGST;
		}

		/// <summary>
		/// CompareString with false makes a case-sensitive comparison, so only the exact text "Yes"
		/// enables the group; "yes" or an empty box disables it.
		/// </summary>
		private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				cboDiposited1Crore.Enabled = true;
				cboTravelExpenses.Enabled = true;
				cboElectric.Enabled = true;
				txtDiposited1Crore.Enabled = true;
				txtTravelExpenses.Enabled = true;
				txtElectric.Enabled = true;
			}
			else
			{
				// On disable, the combos are blanked and the amounts reset to "0", so values typed
				// while enabled do not stay behind in the disabled fields.
				cboDiposited1Crore.Enabled = false;
				cboTravelExpenses.Enabled = false;
				cboElectric.Enabled = false;
				txtDiposited1Crore.Enabled = false;
				txtTravelExpenses.Enabled = false;
				txtElectric.Enabled = false;
				cboDiposited1Crore.Text = "";
				cboTravelExpenses.Text = "";
				cboElectric.Text = "";
				txtDiposited1Crore.Text = Conversions.ToString(0);
				txtTravelExpenses.Text = Conversions.ToString(0);
				txtElectric.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Loads the DOCX template Report\Acknowledgement25 under the startup path. Each value goes
		/// in by moving the navigator to a named bookmark and inserting text there, so every
		/// bookmark name must exist in the template. The file is saved under ITRWord, then either
		/// converted or started. The template must be present, and the ITRWord folder must be
		/// writable.
		/// </summary>
		private void AcknowledgementPreview()
		{
			Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\Acknowledgement25", Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator bn = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
			// One format object is used for every insert: bold Times New Roman, 12 point for the
			// assessment year, then changed to 9 point for all later fields.
			Syncfusion.DocIO.DLS.WCharacterFormat characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
			characterFormat.Bold = true;
			characterFormat.FontSize = 12;
			characterFormat.FontName = "Times New Roman";
			bn.MoveToBookmark("AY");
			// strAY is trimmed here. The file name further down uses its first four characters
			// untrimmed.
			bn.InsertText(Microsoft.VisualBasic.Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
			characterFormat.FontSize = 9;
			bn.MoveToBookmark("PAN");
			bn.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("ReceivedWithanks");
			// Trim removes only the outer spaces. With no middle name, first and last name stay
			// separated by two spaces, for example "A" + " " + "" + " " + "B" gives "A  B".
			bn.InsertText(Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Address");
			// The address parts are joined with single spaces and not trimmed, so empty lines
			// leave runs of spaces in the inserted text.
			bn.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("FormNumber");
			bn.InsertText("ITR-4 (Sugam)").ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Status");
			bn.InsertText("Individual").ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("filed_us");
			bn.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("eAckNo");
			bn.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
			// Stays empty if the host has no IPv4 address, and then an empty string is inserted at
			// the IPAddress bookmark.
			string strIPAddress = "";
			System.Net.IPAddress[] fipv4IP = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
			int index = 0;
			// The break inside the switch leaves only the switch, not the while loop. The loop
			// runs over the whole list, so the last InterNetwork (IPv4) address found is the one
			// kept.
			while (index < fipv4IP.Length)
			{
				System.Net.IPAddress ip = fipv4IP[index];
				switch (ip.AddressFamily)
				{
					case System.Net.Sockets.AddressFamily.InterNetwork:
						{
							strIPAddress = ip.ToString();
							break;
						}
				}
				// checked makes an overflow of the index throw instead of wrapping.
				index = checked(index + 1);
			}
			bn.MoveToBookmark("AckDate");
			bn.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("IPAddress");
			bn.InsertText(strIPAddress).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("AckPan");
			bn.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("VerifiedPerson");
			bn.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Ack1b");
			bn.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Ack1e");
			bn.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Ack1f");
			bn.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Ack1g");
			bn.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);
			bn.MoveToBookmark("Ack1h");
			bn.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);
			// Tax payable takes priority. If it is above zero it is shown with "(+)", for example
			// "(+)1200". Otherwise a positive refund is shown with "(-)", for example "(-)1500".
			// If neither is positive, "0" is inserted. Exactly one branch writes to Ack1i.
			if (Conversion.Val(txtTaxPayable.Text) > 0d)
			{
				bn.MoveToBookmark("Ack1i");
				bn.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Conversion.Val(txtRefund.Text) > 0d)
			{
				bn.MoveToBookmark("Ack1i");
				bn.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(characterFormat);
			}
			else
			{
				bn.MoveToBookmark("Ack1i");
				bn.InsertText("0").ApplyCharacterFormat(characterFormat);
			}
			// The file name is the PAN text, then "Ack_AY", then the first four characters of
			// strAY, then ".docx". A second preview for the same PAN and year produces the same
			// path.
			document.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
			if (chkPDF.Checked)
			{
				// Gets the same base path without the ".docx" extension; the conversion itself is
				// left to TPITRMod1.ConvertPDF.
				TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString());
			}
			else
			{
				// Without the PDF option, the saved .docx path itself is started through
				// Process.Start.
				Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
			}
		}
	}
}
