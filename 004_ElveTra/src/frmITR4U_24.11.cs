/*
 * Runs the data-entry screen of a tax return form. It loads saved return data from JSON files
 * under DBPath\ITR, keeps deduction subtotals within fixed caps, labels deduction rows, adds grid
 * rows when the user moves past the last one, and sends validation clicks to the matching tab and
 * control. cboReturnType_SelectedIndexChanged builds the four return-file paths and picks which
 * one to import, unless blnLoadFormITR is set. The health-insurance handlers write subtotal boxes,
 * and txtSelfAndFamily_TextChanged adds those subtotals into one capped total. After a row delete,
 * mnuDeleteRow_Click re-runs the matching grid's Change handler to refresh its totals.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4U_24 : Form
	{
		/// <summary>
		/// Puts the message in column 0 of the validation grid at IntRowNum; it writes to the grid,
		/// not to a file. Below 50 rows the caller must pass a row that already exists. From 50
		/// rows up, each call first adds one row, so a sheet of 50 becomes 51 before the write.
		/// </summary>
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if (sprValidation_Sheet1.RowCount >= 50)
			{
				SheetView sprValidation_Sheet = sprValidation_Sheet1;
				SheetView sheetView = sprValidation_Sheet;
				sprValidation_Sheet.RowCount = checked(sheetView.RowCount + 1);
			}
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}

		/// <summary>
		/// Form events are wired and the data tables created before InitializeComponent, so they
		/// exist before any designer code or Load handler reads them. intM starts at 0.
		/// </summary>
		public frmITR4U_24()
		{
			base.FormClosing += new FormClosingEventHandler(frmITR4U_FormClosing);
			base.KeyDown += new KeyEventHandler(frmITR4US_KeyDown);
			base.Load += new EventHandler(frmITR4US_Load);
			dtAssesseeInfo = new DataTable();
			dtTaxDetails = new DataTable();
			intM = 0;
			dtBusCode = new DataTable();
			InitializeComponent();
		}

		/// <summary>
		/// AdvanceNext means the user is moving forward past the current cell. Adding a row here
		/// lets entry go on below the last row, so a 3-row sheet becomes 4.
		/// </summary>
		private void spr44AE_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView spr44AE_Sheet = spr44AE_Sheet1;
				SheetView sheetView = spr44AE_Sheet;
				spr44AE_Sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			// The acknowledgement number and date are put back in their boxes before any import,
			// so an import that carries its own values can overwrite them.
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			// While blnLoadFormITR is true the handler only rebuilds the paths and these two
			// boxes, and nothing is imported or cleared.
			if (!blnLoadFormITR)
			{
				// Revised, rectification and defective follow one pattern. If the saved file
				// exists it is imported. If not, the user is asked whether to clear the form and
				// refill it from computation, and answering No keeps the current data.
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// FileSystem.Dir returns an empty string when no file matches the path, so a
					// non-empty result means the saved file exists.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					// The return code is set after the branch, whichever way the import question
					// went. Rectification never sets it.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					// The explanation is shown and focus moves to txtLastName before any loading
					// starts.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						// Saved data for rectification is shown in blue, while the other
						// saved-data imports show red.
						lblFillFrom.ForeColor = Color.Blue;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					ImportJSon(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
		}

		/// <summary>
		/// The section code in column 0 decides the note on column 1 of the same row. Any code not
		/// listed clears the note.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			int row = e.Row;
			SheetView sprDeduction_Sheet = sprDeduction_Sheet1;
			string text = sprDeduction_Sheet.Cells[row, 0].Text;
			if (Operators.CompareString(text, "80CCG", false) != 0)
			{
				if (Operators.CompareString(text, "80DD", false) != 0)
				{
					if (Operators.CompareString(text, "80DDB", false) != 0)
					{
						if (Operators.CompareString(text, "80CCDEmployeeOrSE", false) != 0)
						{
							if (Operators.CompareString(text, "80CCDEmployer", false) != 0)
							{
								if (Operators.CompareString(text, "80U", false) != 0)
								{
									sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
								}
								else
								{
									// For 80U, 80DD and 80DDB the helper also receives the row,
									// cast to short. The checked cast throws OverflowException for
									// rows above 32767. The sheet is passed by ref, and whatever
									// comes back is stored in the field again.
									sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
									string text2 = "80U";
									short intRowNum = checked((short)e.Row);
									SheetView sheetView = sprDeduction_Sheet1;
									TPITRMod1.Set80ComboCellTypeText(text2, intRowNum, ref sheetView);
									sprDeduction_Sheet1 = sheetView;
								}
							}
							else
							{
								sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
							}
						}
						else
						{
							sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
						}
					}
					else
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
						string text3 = "80DDB";
						short intRowNum2 = checked((short)e.Row);
						SheetView sheetView2 = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(text3, intRowNum2, ref sheetView2);
						sprDeduction_Sheet1 = sheetView2;
					}
				}
				else
				{
					sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
					string text4 = "80DD";
					short intRowNum3 = checked((short)e.Row);
					SheetView sheetView3 = sprDeduction_Sheet1;
					TPITRMod1.Set80ComboCellTypeText(text4, intRowNum3, ref sheetView3);
					sprDeduction_Sheet1 = sheetView3;
				}
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
			}
		}

		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			// Preventive check-up is capped at 5000 before summing. The test is >= 5001, so 6000
			// becomes 5000 while 5000 stays as it is. Conversion.Val reads the leading numeric
			// part of the text, and empty text gives 0.
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			// Worked case: premium 22000 plus check-up 6000 (capped to 5000) gives 27000, which is
			// then cut to the 25000 limit.
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			// The senior-citizen subtotal also adds medical expenditure and is capped at 50000.
			// Worked case: 30000 + 5000 + 20000 = 55000, stored as 50000.
			txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			// Same rule for parents under the 25000 cap: 20000 + 4000 gives 24000 and stays as it
			// is.
			txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(txtParents.Text) >= 25001.0)
			{
				txtParents.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			// Parents who are senior citizens also add medical expenditure, capped at 50000, so
			// 40000 + 5000 + 10000 = 55000 is stored as 50000.
			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			// "Yes" enables the three senior-citizen boxes and zeroes and disables the two
			// ordinary boxes, and "No" does the reverse. Zeroing the boxes drops any amount
			// already typed into the group that no longer applies.
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				txtMedicalExpSlfFamSrCtzn.Enabled = true;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Enabled = true;
				txtPrevHlthChckUpSlfFam.Enabled = true;
			}
			else
			{
				// Any other text, such as an empty selection, disables all five boxes and sets
				// each to 0.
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
		}

		private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Same switch for parents, but with no fallback branch. Any text other than "Yes" or
			// "No" leaves enabled states and amounts unchanged.
			if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = true;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
				txtMedicalExpParentsSrCtzn.Enabled = true;
				txtHlthInsPremParents.Enabled = false;
				txtPrevHlthChckUpParents.Enabled = false;
				txtHlthInsPremParents.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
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

		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			// The eligible deduction is the sum of the four subtotals, capped at 100000. For
			// example, 25000 + 50000 + 25000 + 50000 = 150000 is stored as 100000.
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}
		}

		private void PicPrint_Click(object sender, EventArgs e)
		{
			// An empty PAN stops the preview with a message. Otherwise a wait cursor is shown
			// while WordITRV_Preview runs.
			if (Operators.CompareString(txtPAN.Text, "", false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
				return;
			}
			base.Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			base.Cursor = Cursors.Default;
		}

		private void PicValidateData_Click(object sender, EventArgs e)
		{
			// Tab 11 is selected first, then validation runs with argument 0.
			TabControl1.SelectTab(11);
			CheckJsonFileForValidation(0);
		}

		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			// Each hover sets the tooltip text again. The bracketed key is shown as the shortcut
			// for the same action.
			ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
		}

		private void PicImportJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
		}

		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			// The tooltip shows the save folder, DBPath\ITR, which is the same folder the
			// return-file paths point into.
			ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
		}

		private void txt87A_TextChanged(object sender, EventArgs e)
		{
			// The rebate is taken straight from the tax with no lower bound, so tax 12000 and
			// rebate 12500 give -500.
			txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
		}

		private void sprValidation_CellClick(object sender, CellClickEventArgs e)
		{
			Cell cell = default(Cell);
			// A row is navigable only when column 1's Tag is non-empty. That Tag holds a control
			// name, and column 0's Tag holds the target passed to SelectTab.
			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				TabControl control = TabControl1;
				string methodName = "SelectTab";
				object[] obj = new object[1] { (cell = sprValidation_Sheet1.Cells[e.Row, 0]).Tag };
				object[] args = obj;
				bool[] argsCopyBack = new bool[1] { true };
				bool[] array = argsCopyBack;
				// SelectTab is called through late binding, so the overload is picked at run time
				// from the Tag's type. With copy-back enabled, the argument is written back into
				// the Tag after the call.
				NewLateBinding.LateCall(control, null, methodName, obj, null, null, argsCopyBack, true);
				if (array[0])
				{
					cell.Tag = RuntimeHelpers.GetObjectValue(args[0]);
				}
				new System.Windows.Forms.Control();
				// Controls.Find with true searches all nested child controls by name, and the
				// first match gets focus.
				System.Windows.Forms.Control targetControl = Enumerable.FirstOrDefault(this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true));
				targetControl.Focus();
			}
		}

		private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// Same row growth as the 44AE grid: moving forward past the last cell adds one
				// row.
				SheetView sprSchBA_Sheet = sprSchBA_Sheet1;
				SheetView sheetView = sprSchBA_Sheet;
				sprSchBA_Sheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void spr44AE_Change(object sender, ChangeEventArgs e)
		{
			// The total is reset to 0 and then rebuilt by adding column 4 of rows 0 to
			// NonEmptyRowCount - 1. On an empty sheet lastRow is -1, the loop is skipped and the
			// total stays 0.
			txtPIncFrmHVehicles.Text = Conversions.ToString(0);
			short lastRow = checked((short)(spr44AE_Sheet1.NonEmptyRowCount - 1));
			for (short row = 0; row <= lastRow; row = checked((short)unchecked(row + 1)))
			{
				txtPIncFrmHVehicles.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[(int)row, 4].Value)));
			}
		}

		private void picValidateJson_Click(object sender, EventArgs e)
		{
			// Starts the JSON validator for form "4U" with an empty second argument.
			new JsonValidationSW().ITRSelection("4U", "");
		}

		private void txtPAN_LostFocus(object sender, EventArgs e)
		{
			// Converts the PAN to upper case when the field loses focus, so "abcde1234f" is stored
			// as "ABCDE1234F".
			txtPAN.Text = Strings.UCase(txtPAN.Text);
		}

		private void mnuInsertRow_Click(object sender, EventArgs e)
		{
			// Rows go into whichever grid TPITRMod1.activeSpread points to at the time of the
			// click.
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		private void sprOS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			// Choosing "NOT89A" makes the helper apply the "89A" cell type text to that row,
			// passing the sheet by ref as the deduction grid does.
			if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
			{
				string text = "89A";
				short intRowNum = checked((short)e.Row);
				SheetView sheetView = sprOS_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(text, intRowNum, ref sheetView);
				sprOS_Sheet1 = sheetView;
			}
		}

		private void mnuDeleteRow_Click(object sender, EventArgs e)
		{
			// After the rows are removed, the Change handler of the grid with that name runs with
			// null sender and args to recompute its totals, so those handlers must not depend on
			// their arguments. Grids not listed, spr44AE among them, are not recomputed here.
			TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
			string name = TPITRMod1.activeSpread.Name;
			switch (name)
			{
			case "spr80GA":
				spr80GA_Change(null, null);
				break;
			case "spr80GB":
				spr80GB_Change(null, null);
				break;
			case "spr80GC":
				spr80GC_Change(null, null);
				break;
			case "spr80GD":
				spr80GD_Change(null, null);
				break;
			case "sprTDSOnSalary":
				sprTDSOnSalary_Change(null, null);
				break;
			case "sprTaxPayment":
				sprTaxPayment_Change(null, null);
				break;
			case "sprTDSOnOthThanSal":
				sprTDSOnOthThanSal_Change(null, null);
				break;
			case "sprTCS":
				sprTCS_Change(null, null);
				break;
			case "sprExemptIncome":
				sprExemptIncome_Change(null, null);
				break;
			case "sprGST":
				sprGST_Change(null, null);
				break;
			}
		}
	}
}
