/*
 * Event handlers for an ITR-3 return form, written in Visual Basic runtime style. Two amount boxes
 * recompute tax payable and refund on every edit. Several grids grow by a row, or for house
 * property by a column, when the user moves past the last cell. One schedule grid derives a
 * percentage-based figure that is copied into text boxes. The return type selection builds
 * per-assessee file paths and decides whether to import a saved JSON file, refill from
 * computation, or leave data as is; MouseDown handlers record the last-pressed grid in the shared
 * TPITRMod1.activeSpread, and the validation grid jumps to a tab and control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex;

namespace ElveTra
{
	public partial class frmITR3_26
	{
		/// <summary>
		/// The handlers for FormClosing, KeyDown and Load are attached before InitializeComponent
		/// builds the child controls.
		/// </summary>
		public frmITR3_26()
		{
			FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR3_FormClosing);
			KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR3_KeyDown);
			Load += new EventHandler(frmITR3_Load);
			InitializeComponent();
		}

		/// <summary>
		/// Conversion.Val reads the leading number of the text, so blank or non-numeric text counts
		/// as 0. With liability 50000 and paid 30000, payable becomes 20000 and refund 0; with paid
		/// 60000, payable becomes 0 and refund 10000; equal amounts give 0 in both.
		/// </summary>
		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}

		/// <summary>
		/// Same computation as the liability handler, so editing either box refreshes both outputs;
		/// the two copies must be changed together.
		/// </summary>
		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}

		/// <summary>
		/// When the user advances past the end of the sheet, one row is appended so entry can
		/// continue; the other Advance handlers below follow the same pattern for their own sheets.
		/// </summary>
		private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprMinorIncome_Sheet1.RowCount += 1;
			}
		}
		private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprIncChargebleIT3_Sheet1.RowCount += 1;
			}
		}

		private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchIFPartenerDetail_Sheet1.RowCount += 1;
			}
		}
		/// <summary>
		/// Recomputes the derived value in row 9, column 3 of the schedule sheet, then pushes it
		/// and the row 6 amount into text boxes.
		/// </summary>
		private void sprSCHAMT_Change(object sender, ChangeEventArgs e)
		{
			// The non-short-circuit & evaluates both tests; a value is derived only when row 5 is
			// positive and row 6 exceeds 2,000,000, otherwise row 9 is set to 0.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[5, 3].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[6, 3].Value)) > 2000000.0d)
			{
				// Row 7 takes precedence: 100000 in row 7 gives 9000. Only when row 7 is zero or
				// blank is 18.5% of row 8 used, so 200000 gives 37000. Math.Round uses banker's
				// rounding at .5.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[7, 3].Value)) > 0d)
				{
					sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[7, 3].Value)) * 0.09);
				}
				else
				{
					sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[8, 3].Value)) * 0.185);
				}
			}
			else
			{
				sprSCHAMT_Sheet1.Cells[9, 3].Value = 0;
			}

			// Negative results are shown as 0, while the cell itself keeps its value.
			txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[9, 3].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[9, 3].Value))));
			// Binary, case-sensitive comparison: only the exact text "No" copies the row 6 amount;
			// any other selection, including blank, writes 0.
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
			{
				txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSCHAMT_Sheet1.Cells[6, 3].Value)));
			}
			else
			{
				txtDeemedTot115JC.Text = Conversions.ToString(0);
			}
		}
		private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprAuditSec_Sheet1.RowCount += 1;
			}
		}
		private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}
		/// <summary>
		/// House property entries run across columns, so advancing adds a column that copies the
		/// previous column's width, header font and per-row formatting and formulas.
		/// </summary>
		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount += 1;
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			// The label is the new column count minus one; after growing to 3 columns the new
			// header reads "2".
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(Conversions.ToInteger(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			int r;
			// Only rows up to NonEmptyRowCount get the copied font, cell type and formula; rows
			// beyond it in the new column keep sheet defaults.
			int loopTo = sprHouseProperty_Sheet1.NonEmptyRowCount - 1;
			for (r = 0; r <= loopTo; r++)
			{
				sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[r, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}

		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTDS26QB_Sheet1.RowCount += 1;
			}
		}

		private void picValidateXML_Click(object sender, EventArgs e)
		{
			var js = new JsonValidationSW();
			// Runs JSON validation selecting form "3" with an empty second argument.
			js.ITRSelection("3", "");
		}

		private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number");
		}

		private void cboReturnCode_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Every change of return code restores the receipt number and date from strAckNo and
			// strAckDate.
			txtReceiptNo.Text = strAckNo;
			mskRetDate.Text = strAckDate;
		}

		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			// While blnLoadFormITR is true only the paths are refreshed; no file is loaded and no
			// prompt is shown.
			if (blnLoadFormITR == false)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// FileSystem.Dir returns an empty string when no file matches, so a non-empty
					// result means the saved revised file exists; it is imported after
					// FillITRDetails("").
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == Constants.vbYes)
					{
						// Declining the prompt keeps the current data and only changes the label;
						// accepting clears the form and runs the fill-from-computation handler
						// with null arguments.
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Blue;
					}
					// Runs after any of the three outcomes, setting the revised return code and
					// re-applying the acknowledgement number and date.
					cboReturnCode.Text = "17-Revised Return-139(5)";
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					// Rectification shows the notice and focuses the last name box first; unlike
					// the revised and defective branches it does not set a return code.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. " + "A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Blue;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == Constants.vbYes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Blue;
					}
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == Constants.vbYes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = System.Drawing.Color.Blue;
					}
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					ImportFromJson(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = System.Drawing.Color.Red;
				}
				else
				{
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = System.Drawing.Color.Blue;
				}
			}
		}

		private void sprITRDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Each MouseDown handler stores its own grid in the shared TPITRMod1.activeSpread, so
			// that field holds the grid last pressed among these.
			TPITRMod1.activeSpread = sprITRDetails;
		}
		private void sprGST_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGST;
		}
		private void sprAuditReport_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAuditReport;
		}
		private void sprsal171_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprsal171;
		}
		private void sprsal172_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// The handler name uses sprsal172 while the control is sprSal172; both spellings must
			// be kept when renaming.
			TPITRMod1.activeSpread = sprSal172;
		}
		private void sprsal173_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal173;
		}

		private void sprsal171_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprsal171_Sheet1.RowCount += 1;
			}
		}
		private void sprsal172_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSal172_Sheet1.RowCount += 1;
			}
		}
		private void sprsal173_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSal173_Sheet1.RowCount += 1;
			}
		}

		private void sprValidation_CellClick(object sender, CellClickEventArgs e)
		{
			// Acts only when the column 1 tag and column 0 text are both non-empty; in Visual
			// Basic comparison semantics a null tag equals "", so it also counts as empty.
			if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false), Operators.CompareString(sprValidation_Sheet1.Cells[e.Row, 0].Text, "", false) != 0)))
			{
				Cell argo3 = sprValidation_Sheet1.Cells[e.Row, 0];
				object[] argInput4 = new object[] { argo3.Tag };
				object[] argInput3 = argInput4;
				var argCopyBack3 = new bool[] { true };
				// SelectTab is called late-bound with the column 0 tag, so the overload is chosen
				// at run time from the tag's type; the copy-back array lets the call write the
				// argument back into the tag.
				Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateCall(TabControl1, null, "SelectTab", argInput4, null, null, argCopyBack3, true);
				if (argCopyBack3[0])
				{
					argo3.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(argInput3[0]));
				}

				// The column 1 tag is treated as a control name and searched through all nested
				// controls; only the first match is focused, and no match leaves focus unchanged.
				Control[] found = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true);
				if (found.Length > 0)
				{
					found[0].Focus();
				}
			}
		}
	}
}
