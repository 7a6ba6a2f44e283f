/*
 * A tax-return editing form: the constructor wires the form events and creates empty DataTables
 * before building the controls. Most grids grow by one row when the user advances forward off
 * their end, and the house-property grid grows by one column that copies the previous column's
 * format and formulas. Changing the return type builds four saved-file paths from shared module
 * values, then either imports the saved JSON or offers to clear the form and refill it from the
 * computation. MouseDown handlers record the clicked grid in a shared module field, and clicking a
 * validation row jumps to the tab and control named in its cell tags.
 */
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System.Xml.Serialization;
using BriteRex.API21;
using Path = System.IO.Path;
using Size = System.Drawing.Size;
using Point = System.Drawing.Point;
using FileAttributes = System.IO.FileAttributes;
using MsgBoxResult = Microsoft.VisualBasic.MsgBoxResult;
using MsgBoxStyle = Microsoft.VisualBasic.MsgBoxStyle;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{

		#region Windows Form Designer generated code 
		public frmITR3U_24() : base()
		{
			// These handlers are attached in code, apart from whatever the designer wires inside
			// InitializeComponent.
			FormClosing += frmITR3_FormClosing;
			KeyDown += frmITR3_KeyDown;
			Load += frmITR3_Load;
			mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();
			// Each table starts empty, with no columns or rows.
			dtAssesseeInfo = new System.Data.DataTable();
			dtTaxDetails = new System.Data.DataTable();
			dtSal_89A = new System.Data.DataTable();
			dtLTCG_2dDed = new System.Data.DataTable();
			dtLTCG_10dDed = new System.Data.DataTable();
			dtLTCG_DeemedInc = new System.Data.DataTable();
			dtLTCG_Land = new System.Data.DataTable();
			dtLTCG_LandDed = new System.Data.DataTable();
			dtLTCG_2a = new System.Data.DataTable();
			dtLTCG_Improve = new System.Data.DataTable();
			dtSTCG_DeemedCG = new System.Data.DataTable();
			dtSTCG_6FDed = new System.Data.DataTable();
			dtSTCG_LandDed = new System.Data.DataTable();
			dtSTCG_Land = new System.Data.DataTable();
			dtSTCG_2a = new System.Data.DataTable();
			dtPL_TR_OOR = new System.Data.DataTable();
			dtPL_TR_ODE = new System.Data.DataTable();
			dtPL_AOI = new System.Data.DataTable();
			dtPL_OthEx = new System.Data.DataTable();
			dtPL_BadD = new System.Data.DataTable();
			dtPL_OthBadD = new System.Data.DataTable();
			dtPL_44AE = new System.Data.DataTable();
			dtBP_Exempt = new System.Data.DataTable();
			dtBP_IncCredited = new System.Data.DataTable();
			dtESOP = new System.Data.DataTable();
			intM = 0;
			bwAck = new System.ComponentModel.BackgroundWorker();
			dtBusCode = new System.Data.DataTable();
			// Runs after every field above is created, so the controls are built once those
			// objects exist.
			InitializeComponent();
		}
		#endregion
		#region " Sector Minor Events "
		private void sprMinorIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// AdvanceNext is false when moving backward. Only forward movement past the end adds
			// one blank row, so the grid grows one row at a time as data is keyed in.
			if (e.AdvanceNext == true)
			{
				sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1;
			}
		}
		private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1;
			}
		}
		private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchIFPartenerDetail_Sheet1.RowCount = sprSchIFPartenerDetail_Sheet1.RowCount + 1;
			}
		}

		/// <summary>
		/// Recomputes the derived amount in row 9 of column 3 whenever any cell of this grid
		/// changes.
		/// </summary>
		private void sprSCHAMT_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Val turns blank or non-numeric text into 0. The single & evaluates both tests, and
			// both must hold before row 9 is calculated.
			if (Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[5, 3].Value) > 0 & Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value) > 2000000)
			{
				if (Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) > 0)
				{
					// Example: row 5 = 1, row 6 = 2,500,000, row 7 = 100,000 gives 9,000.
					// Math.Round rounds halves to the nearest even number.
					sprSCHAMT_Sheet1.Cells[9, 3].Value = System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) * 0.09);
				}
				else
				{
					// Used when row 7 is zero or negative. Example: row 8 = 200,000 gives 37,000.
					sprSCHAMT_Sheet1.Cells[9, 3].Value = System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[8, 3].Value) * 0.185);
				}
			}
			else
			{
				sprSCHAMT_Sheet1.Cells[9, 3].Value = 0;
			}
			// Clamps a negative row 9 value to 0 before showing it. IIf evaluates both branches,
			// which is harmless here because both are plain reads.
			txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value) < 0, 0, Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value)));

			// Binary comparison, so only the exact text "No" takes this branch. Any other text,
			// including "no", writes 0.
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
			{
				txtDeemedTot115JC.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value));
			}
			else
			{
				txtDeemedTot115JC.Text = Conversions.ToString(0);
			}
		}

		private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1;
			}
		}
		#endregion

		#region " HousePropertySector "
		private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				HPAdvanceNext();
			}
		}

		/// <summary>
		/// Needs at least one existing column so that ColumnCount - 2 still points at a real column
		/// after the increment.
		/// </summary>
		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount++;
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			// The header label is the new column count minus one. Growing from 3 to 4 columns
			// labels the new column "3".
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(Conversions.ToDouble((sprHouseProperty_Sheet1.ColumnCount).ToString()) - Conversions.ToDouble((1).ToString()));
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			// Copies only rows up to NonEmptyRowCount. Rows below the last non-empty row keep the
			// default font, cell type and no formula.
			for (int i = 0; i <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				// The formula text is copied as is from the column to its left, so the new column
				// repeats that column's calculation.
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}
		#endregion
		#region " Tab  TDS 26QB"
		private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;
			}
		}
		#endregion

		private void picValidateXML_Click(object sender, EventArgs e)
		{
			JsonValidationSW objInstOne = new JsonValidationSW();
			// Validation is run for form "3U" with an empty second argument.
			objInstOne.ITRSelection("3U", "");
		}

		private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number");
		}

		private void cboReturnCode_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Every change of return code resets the receipt number and date to the stored
			// acknowledgement values.
			txtReceiptNo.Text = strAckNo;
			mskRetDate.Text = strAckDate;
		}

		[MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";

			// While this flag is true, the method only rebuilds the paths and loads nothing.
			if (blnLoadFormITR == false)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// Dir returns an empty string when no matching file exists, so a non-empty
					// result means a saved revised return is present.
					if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileRevised, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
					{
						// Called before ImportFromJson, so the imported values are applied after
						// these details are filled.
						FillITRDetails("");
						ImportFromJson(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						// Passes null sender and args, so that handler must not depend on either.
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					// The return code, receipt number and date are set on all three paths, whether
					// data came from a file, the computation or nothing.
					cboReturnCode.Text = "17-Revised Return-139(5)";
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					// Unlike the revised and defective branches, this branch leaves the return
					// code unchanged.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileIntimation, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileDefective, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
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
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else
				{
					// Any other return type loads the base file directly, with no FillITRDetails
					// call and no prompt when the file is missing.
					if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFile, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
					{
						ImportFromJson(streReturnFile);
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
		}
		#region " Sector 17 "
		private void sprITRDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Stores the last-clicked grid in a shared module field for other code to act on.
			TPITRMod1.activeSpread = sprITRDetails;
		}
		#endregion
		#region " Sector 26 "
		private void sprGST_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGST;
		}
		#endregion
		#region " Sector 28 "

		private void sprAuditReport_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAuditReport;
		}
		#endregion
		#region " Salaried section "
		private void sprsal171_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprsal171;
		}

		private void sprsal172_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal172;
		}

		private void sprsal173_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal173;
		}

		private void sprsal171_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprsal171_Sheet1.RowCount = sprsal171_Sheet1.RowCount + 1;
			}
		}

		private void sprsal172_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSal172_Sheet1.RowCount = sprSal172_Sheet1.RowCount + 1;
			}
		}

		private void sprsal173_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSal173_Sheet1.RowCount = sprSal173_Sheet1.RowCount + 1;
			}
		}
		#endregion
		#region " Validation Section "
		private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
			// Acts only when column 0 has text and column 1's tag is not an empty string. A null
			// tag counts as empty in this Visual Basic comparison, so such rows are skipped.
			if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false), Operators.CompareString(sprValidation_Sheet1.Cells[e.Row, 0].Text, "", false) != 0)))
			{
				FarPoint.Win.Spread.Cell tabCell = sprValidation_Sheet1.Cells[e.Row, 0];
				object[] selectArgs = { tabCell.Tag };
				bool[] copyBack = { true };
				// Late binding picks the SelectTab overload at run time from the tag's actual
				// type, which can be a tab name, a TabPage or an index. copyBack asks for the
				// argument to be written back as if passed by reference.
				NewLateBinding.LateCall(TabControl1, null, "SelectTab", selectArgs, null, null, copyBack, true);
				if (copyBack[0])
				{
					tabCell.Tag = selectArgs[0];
				}
				string controlName = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
				if (!string.IsNullOrEmpty(controlName))
				{
					// The search covers all nested child controls. The first match gets focus, and
					// nothing happens when no control has that name.
					System.Windows.Forms.Control[] foundControls = Controls.Find(controlName, true);
					if (foundControls.Length > 0)
					{
						foundControls[0].Focus();
					}
				}
			}
		}

		#endregion
	}
}
