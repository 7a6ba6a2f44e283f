/*
 * Recalculates the form's spreadsheet schedules and text-box totals whenever a cell or box
 * changes, and handles the buttons and pictures that save, preview and print the return. Most
 * handlers read cells with Conversion.Val, so a blank cell counts as zero, and they write
 * subtotals into fixed rows or columns that later lines and other handlers read again.
 * Manufacturing totals flow into the trading sheet and then through spr_Trading_Ind_Change, while
 * business-profit totals end in row 107, which is passed to BPSetOff. A trading-sheet button click
 * stores the clicked cell's tag in ITRDetailsTag, which sprITRDetails_Change later uses to choose
 * the column it sums. Several grids grow a row on Advance, and some enlarge on Enter and shrink on
 * Leave.
 */
using BriteRex.API21;
using ElveTra.My;
using FarPoint.Win.Spread.CellType;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data.SqlTypes;
using System.Diagnostics;
using System.Security.Cryptography;
using static BriteRex.API21.ITR7U_25MainJson;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR6U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6U_25
    {


        /// <summary>
        /// Recomputes the set-off from the business-profit total already in row 107 of column 5. It
        /// does not redo the subtotals that sprSchBP_Change builds, so it uses whatever that
        /// handler last wrote.
        /// </summary>
        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
        }


        private void sprManu_Ac_Ind_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Each subtotal is written before any line that reads it. Row 19 reads rows 3, 10 and
            // 18, and row 24 reads rows 19 and 23, so reordering these lines would make them add
            // stale values. Blank inputs count as 0 through Val.
            sprManu_Ac_Ind_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[23, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            // Example: if row 19 comes to 5000 and row 23 to 1200, row 24 becomes 3800.
            sprManu_Ac_Ind_Sheet1.Cells[24, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            // Copies the manufacturing result into row 40 of the trading sheet. The trading
            // handler is then called directly with null arguments so that its own totals take in
            // the new figure.
            spr_Trading_Ind_Sheet1.Cells[40, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value));
            spr_Trading_Ind_Change(null, null);
        }
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Rebuilds the schedule top to bottom in column 5. Each assignment may read rows set
			// by the lines above it, so the order is required. Rows 126, 127, 128 and 131 are
			// added into totals that otherwise cover contiguous rows.
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value);
			sprSchBP_Sheet1.Cells[26, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value);
			sprSchBP_Sheet1.Cells[31, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value);
			// Row 32 starts from row 1 and subtracts many rows, so it can go negative. Example:
			// with row 1 = 1000, row 19 = 100 and every other subtracted row blank, row 32 = 900.
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[131, 5].Value);
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value);
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			// Carrying the example on, with rows 41, 43 and 47 blank, row 42 and row 48 both stay
			// 900.
			sprSchBP_Sheet1.Cells[48, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value);
			sprSchBP_Sheet1.Cells[68, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value);
			sprSchBP_Sheet1.Cells[76, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value);
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value);
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value);
			// Row 88 = 48 + 78 − 87. With rows 78 and 87 blank it remains 900 in the example, and
			// rows 100 and 106 take the same 900.
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			// Row 107 adds rows 101–105 to row 106. In the example, with those rows blank, it is
			// 900, and that value goes to BPSetOff at the end.
			sprSchBP_Sheet1.Cells[107, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
			// Row 108 subtracts the same rows 101–105 from row 26 rather than from row 100.
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			sprSchBP_Sheet1.Cells[118, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			sprSchBP_Sheet1.Cells[120, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value);
			// Unlike the other lines, this adds the raw cell values of rows 7, 8 and 9 with
			// late-bound Operators.AddObject instead of Val, and shows the result in txt115BBG.
			txt115BBG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(sprSchBP_Sheet1.Cells[7, 5].Value, sprSchBP_Sheet1.Cells[8, 5].Value), sprSchBP_Sheet1.Cells[9, 5].Value));
			// Runs after every row above is recomputed, so the set-off sees the final row 107.
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
		}

        private void spr_Trading_Ind_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Moves the shared details group box onto this tab page and brings it to the front, so
            // it shows over the grid wherever it was last placed.
            TabPage32.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The clicked cell's Tag becomes ITRDetailsTag, shared state that sprITRDetails_Change
            // reads to pick the column it totals. It is set before ITRDetailsSheet is called.
            ITRDetailsTag = Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }


        /// <summary>
        /// Appends one column to the house-property grid and makes it copy the column before it.
        /// Example: with 3 columns, the count becomes 4, and the new column at index 3 takes column
        /// 2's width, header font, and a header label of "3".
        /// </summary>
        private void HPAdvanceNext()
        {
            checked
            {
                sprHouseProperty_Sheet1.ColumnCount = checked(sprHouseProperty_Sheet1.ColumnCount + 1);
            }
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            }

            checked
            {
                // The label is the new column count minus 1, so it equals the new column's
                // zero-based index.
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString((double)sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Conversions.ToString(1)));
            }

            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            }

            // Only rows up to NonEmptyRowCount − 1 get the previous column's font, cell type and
            // formula. Rows below the last non-empty row keep the defaults, and an empty grid
            // copies no cells.
            int num = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                }

                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                }

                checked
                {
                    // The formula text is copied as-is from the neighbouring column.
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
                }
            }
        }

        /// <summary>
        /// Doubles the control's height and raises it above its neighbours. MinimisedSprad halves
        /// it, so the two must be called in pairs to return a control to its first height, for
        /// example 150 → 300 → 150.
        /// </summary>
        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
        {
            // Math.Round rounds the halved height to the nearest integer.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }
		private void PicPreview_Click(object sender, EventArgs e)
		{
			// Uses the Visual Basic project-error pattern. A failure in WordPopulation is logged
			// under the fixed function-name string and reported through ClsError, and then the
			// error state is cleared.
			ProjectData.ClearProjectError();
			try
			{
				this.WordPopulation();
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string StrFunName = "frmITR3 - PicPreview_Click";
				ClsError.LogError(ref StrFunName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
        private void PicPrint_Click(object sender, EventArgs e)
        {
            // CompareString treats a null text the same as "", so an empty PAN box stops the
            // preview with a message before the cursor changes.
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            Cursor = Cursors.Default;
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }



        private void btnSavePL_Click(object sender, EventArgs e)
        {
            // Only a Yes answer saves anything. It saves the balance sheet and then the profit and
            // loss for the current assessee number, and then SavePL_BS_DetailsinFin stores the
            // details.
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                var objSaveData = new clsSaveData();
                objSaveData.SaveBSFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                objSaveData.SavePLFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            // During an import the computation is overwritten without asking and without the
            // success message. Otherwise the user must confirm deleting the existing incomes
            // first.
            if (TPITRMod1.blnImportITR == true)
            {
                clsSaveData objSave = new clsSaveData();
                objSave.SaveToDataBase("7");
            }
            else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                clsSaveData objSave = new clsSaveData();
                objSave.SaveToDataBase("7");
                Interaction.MsgBox("Data Saved Successfully..", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
        }

        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            // Stores the check state as the text "True" or "False" under the setting key
            // "AutoCalculatrDEP".
            if (chkAutoCalculatrDEM.Checked)
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            else
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
        }

        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Adds one row only when the user moves forward past the grid's edge, so the grid
            // grows as data is keyed in.
            if (e.AdvanceNext)
            {
                var withBlock = sprAuditReport_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Records this grid in the module's shared activeSpread field, and the same pattern
            // runs in each MouseDown handler below.
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)sprBankForeign;
        }

        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strActivityText = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            // A chosen combo entry holds bar-separated parts. Example: "X | 01001 | Growing crops"
            // puts "Growing crops" in column 0 and "01001" in column 1. Text without a bar is left
            // as typed, and the rewritten text has no bar, so it is not split again.
            if (strActivityText.Contains("|"))
            {
                // Indexing [2] expects at least three bar-separated parts in the selected text.
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strActivityText, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strActivityText, "|")[1]);
            }
        }

        private void sprBusinessActivity_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)sprBusinessActivity;
        }

		private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// Grows the deduction grid by one row when the user advances past the last cell.
				sprCGDeduction54D_Sheet1.RowCount += 1;
			}

		}

        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            // The total is cleared to "" and rebuilt from scratch, since Val("") is 0. Only rows
            // before NonEmptyRowCount are added, from column 4 for this schedule.
            txtTotalDeduction54D.Text = "";
            int loopTo = checked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[i, 4].Value)));
        }

		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount += 1;
			}

		}

        private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int loopTo = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
            // This schedule's amount sits in column 3, not column 4 as in the other deduction
            // grids.
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
        }

		private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54GA_Sheet1.RowCount += 1;
			}

		}

        private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            int loopTo = checked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1);
            // Same rebuild as the other deduction totals, using column 4 of the 54GA grid.
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value)));
        }

		private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54G_Sheet1.RowCount += 1;
			}

		}

        private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            int loopTo = checked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1);
            // Same rebuild as the other deduction totals, using column 4 of the 54G grid.
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54G_Sheet1.Cells[i, 4].Value)));
        }
        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Picks the details-grid column to total from the tag stored by the trading-sheet
            // button. Any tag not listed keeps the default column 1. Example: "LTCG_Land" selects
            // column 5, so rows holding 100 and 250 make txtITRDetails 350.
            short num = 1;
            string itrDetailsTag = ITRDetailsTag;
            if (Operators.CompareString(itrDetailsTag, "ER_Expenses", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "ER_OthInc", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "EC_CapitalExp", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "EC_OthInc", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "AI_OthInc", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_Improve", false) == 0)
            {
                num = 3;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_DeemedInc", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_DeemedCG", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(itrDetailsTag, "STCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(itrDetailsTag, "LTCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_IncCredited", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_Exempt", false) == 0)
            {
                num = 1;
            }
            else if (Operators.CompareString(itrDetailsTag, "BP_Expendebited", false) == 0)
            {
                num = 1;
            }
            txtITRDetails.Text = Conversions.ToString(0);
            // With no non-empty rows the bound is −1, the loop does not run, and the total stays
            // 0. The checked short cast throws if the row count exceeds the range of short.
            short num2 = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
            for (short num3 = 0; num3 <= num2; num3 = checked((short)unchecked(num3 + 1)))
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)num3, (int)num].Value)));
        }
        
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                // Grows the other-sources grid by one row on forward advance past the edge.
                this.sprOSOther_Sheet1.RowCount = (this.sprOSOther_Sheet1.RowCount + 1);
            }
        }
		
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			// Enlarges the grid while it has focus, and the Leave handler shrinks it back through
			// the module's matching method.
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Inserts the new row right after the last non-empty row, not after the grid's
                // last row.
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, ChangeEventArgs e)
        {
            // All three totals are reset to "0" before the loop, so they always reflect the
            // current grid.
            txtSchPTIIncome.Text = Conversions.ToString("0");
            txtSchPTITDS.Text = Conversions.ToString("0");
            txtExemptPass.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprPTI_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                // Column 7 is stored per row as column 5 minus column 6, and the totals then read
                // that stored value. Example: 1000 − 200 = 800 goes into the income total.
                sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[i, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 8].Value));
                // The exempt total adds column 7 only for rows whose column 3 text exactly matches
                // one of the three codes, compared case-sensitively.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
            }
        }

        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }
        private void sprSchICDS_Change(object sender, ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString("0");
            txtSchICDSTotal.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprSchICDS_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                // Column 3 is written as column 1 minus column 2 for each row, while the two
                // totals add columns 1 and 2 separately.
                sprSchICDS_Sheet1.Cells[i, 3].Value = Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value);
                txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value));
                txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value));
            }

            // Copies both ICDS totals into column 4 of rows 2 and 3 of the OI grid, so the OI grid
            // follows every ICDS edit.
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

		private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Only the edited row is recalculated. For "O - Other PAN" rows, column 15 = column 6
			// − column 9. Otherwise column 5 is added too. Example: with 100, 50 and 30, the
			// result is 120 normally and 20 for other-PAN rows.
			if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", TextCompare: false) == 0)
			{
				sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
			else
			{
				sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
		}

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            // Grows the grid on Enter, and the Leave handler below reverses it, so the two must
            // stay paired.
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

		private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Same rule as the 16A grid, shifted one column right. The result goes to column 16,
			// from 7 − 10 for other-PAN rows, or from 6 + 7 − 10 otherwise.
			if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", TextCompare: false) == 0)
			{
				sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
			else
			{
				sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
		}

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            // Grows the grid on Enter, and the Leave handler below shrinks it back.
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            // Rebuilds the total from all five boxes each time, so the order in which they are
            // edited does not matter. Blank or non-numeric boxes add 0 through Val.
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            // Interest income is the sum of the savings, term-deposit, tax-refund, other-interest
            // and pass-through boxes. It is recomputed in full from all five.
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }

        private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
        {
            // Sums the 54D, 54G, 54GA and 54EC totals into the claimed deduction. Each of those
            // totals is filled by its grid's Change handler above.
            txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
        }
    }
}
