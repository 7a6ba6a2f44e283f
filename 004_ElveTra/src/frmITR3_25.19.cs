/*
 * Handlers for an ITR-3 return form that keep derived fields and grids in step with what the user
 * types. Tax payable and refund are recomputed from aggregate liability and taxes paid. Several
 * FarPoint grids gain a row when the user advances past the end, while the house-property grid
 * gains a column copied from its last one. Changing the return type builds the saved-return file
 * paths and either imports saved JSON or offers to refill from computation. Mouse-down handlers
 * store the clicked grid in the shared TPITRMod1.activeSpread, and a validation grid click
 * switches tabs.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Sets payable and refund from the same two values so that at most one of them is nonzero.
        /// Conversion.Val reads the leading number of each text and gives 0 for empty or
        /// non-numeric text.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            // Payable is liability minus paid when liability exceeds paid, otherwise 0; for
            // example liability 50000 and paid 60000 give 0.
            txtTaxPayable.Text = Conversions.ToString((!(Conversion.Val(txtAggregateLiability.Text) <= Conversion.Val(txtTotalTaxesPaid.Text))) ? (Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)) : 0);
            // Refund is paid minus liability only when paid exceeds liability; with 50000 and
            // 60000 it is 10000, and equal amounts give 0 in both fields.
            txtRefund.Text = Conversions.ToString((!(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text))) ? 0 : (Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text)));
        }

        /// <summary>
        /// Gives the same results as the liability handler through the inverted comparison, so
        /// editing either amount refreshes both outputs.
        /// </summary>
        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString((!(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))) ? 0 : (Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)));
            txtRefund.Text = Conversions.ToString((!(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text))) ? 0 : (Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text)));
        }

        /// <summary>
        /// Hooks the form's Load, KeyDown and FormClosing events and creates every DataTable, the
        /// business-code combo cell type and the background worker before InitializeComponent runs,
        /// so these fields are never null once construction ends.
        /// </summary>
        public frmITR3_25()
        {
            base.FormClosing += new FormClosingEventHandler(frmITR3_FormClosing);
            base.KeyDown += new KeyEventHandler(frmITR3_KeyDown);
            base.Load += new EventHandler(frmITR3_Load);
            mcbBusinessCode = new MultiColumnComboBoxCellType();
            dtAssesseeInfo = new DataTable();
            dtTaxDetails = new DataTable();
            dtSal_89A = new DataTable();
            dtLTCG_2dDed = new DataTable();
            dtLTCG_10dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtLTCG_2a = new DataTable();
            dtLTCG_Improve = new DataTable();
            dtSTCG_DeemedCG = new DataTable();
            dtSTCG_6FDed = new DataTable();
            dtSTCG_LandDed = new DataTable();
            dtSTCG_Land = new DataTable();
            dtSTCG_2a = new DataTable();
            dtPL_TR_OOR = new DataTable();
            dtPL_TR_ODE = new DataTable();
            dtPL_AOI = new DataTable();
            dtPL_OthEx = new DataTable();
            dtPL_BadD = new DataTable();
            dtPL_OthBadD = new DataTable();
            dtPL_44AE = new DataTable();
            dtBP_Exempt = new DataTable();
            dtBP_IncCredited = new DataTable();
            dtESOP = new DataTable();
            // The counter intM starts at zero for each new form instance.
            intM = 0;
            bwAck = new BackgroundWorker();
            dtBusCode = new DataTable();
            InitializeComponent();
        }

        /// <summary>
        /// When the user advances forward past the end of the minor-income sheet, one empty row is
        /// appended so entry can continue; moving backward changes nothing.
        /// </summary>
        private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprMinorIncome_Sheet1;
                SheetView sheetView2 = sheetView;
                // The checked addition throws OverflowException rather than wrapping if RowCount
                // were already int.MaxValue.
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// Same row-append pattern as the minor-income sheet, applied to this sheet.
        /// </summary>
        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprIncChargebleIT3_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// Same row-append pattern, for the partner-detail sheet.
        /// </summary>
        private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSchIFPartenerDetail_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes the deemed amount in row 9, column 3 (zero-based) on every cell change in
        /// this sheet.
        /// </summary>
        private void sprSCHAMT_Change(object sender, ChangeEventArgs e)
        {
            // The non-short-circuit Or is negated, so the calculation runs only when row 5 is
            // above 0 and row 6 is above 2000000; otherwise row 9 becomes 0.
            if (!(Conversion.Val(sprSCHAMT_Sheet1.Cells[5, 3].Value) <= 0.0 | (Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value) <= 2000000.0)))
            {
                // A positive row 7 takes priority over row 8.
                if (Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) > 0.0)
                {
                    // For example row 7 of 1000000 gives 90000; Math.Round uses round-half-to-even
                    // by default, so 0.5 rounds to 0.
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(sprSCHAMT_Sheet1.Cells[7, 3].Value) * 0.09, 0);
                }
                else
                {
                    // For example row 8 of 1000000 gives 185000.
                    sprSCHAMT_Sheet1.Cells[9, 3].Value = Math.Round(Conversion.Val(sprSCHAMT_Sheet1.Cells[8, 3].Value) * 0.185, 0);
                }
            }
            else
            {
                sprSCHAMT_Sheet1.Cells[9, 3].Value = 0;
            }
            // The deemed-income text box shows row 9, with any negative value replaced by 0.
            txtdeemedIncome.Text = Conversions.ToString((!(Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value) < 0.0)) ? Conversion.Val(sprSCHAMT_Sheet1.Cells[9, 3].Value) : 0);
            // Binary, case-sensitive comparison: only the exact text "No" copies row 6 into the
            // 115JC total; any other regime text sets it to 0.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
            {
                txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(sprSCHAMT_Sheet1.Cells[6, 3].Value));
            }
            else
            {
                txtDeemedTot115JC.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Same row-append pattern, for the audit-section sheet.
        /// </summary>
        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprAuditSec_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// The house-property grid grows by a column instead of a row, through HPAdvanceNext.
        /// </summary>
        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                HPAdvanceNext();
            }
        }

        /// <summary>
        /// Appends a column that copies the layout of the column before it. At least one column
        /// must exist beforehand, since the new column reads from ColumnCount - 2.
        /// </summary>
        private void HPAdvanceNext()
        {
            SheetView sheetView = sprHouseProperty_Sheet1;
            SheetView sheetView2 = sheetView;
            sheetView.ColumnCount = checked(sheetView2.ColumnCount + 1);
            checked
            {
                // The new header column takes its width from the previous one.
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            }
            Column column = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1));
            double num = sprHouseProperty_Sheet1.ColumnCount;
            int num2 = 1;
            // The header label is the new ColumnCount minus 1; growing from 3 to 4 columns labels
            // the new column "3".
            column.Label = Conversions.ToString(num - Conversions.ToDouble(num2.ToString()));
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            }
            // Only rows 0 to NonEmptyRowCount - 1 receive copied cell settings, so rows below the
            // last non-empty one keep the sheet defaults in the new column.
            num2 = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num2; i = checked(i + 1))
            {
                checked
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                }
                checked
                {
                    // Copying the cell type before the formula lets the new cell edit and display
                    // like its neighbour.
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                }
                checked
                {
                    // The formula text is copied from the matching cell of the previous column.
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
                }
            }
        }

        /// <summary>
        /// Same row-append pattern, for the 26QB TDS sheet.
        /// </summary>
        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprTDS26QB_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void picValidateXML_Click(object sender, EventArgs e)
        {
            // Starts JSON validation with the form number "3" and an empty second argument.
            JsonValidationSW jsonValidationSW = new JsonValidationSW();
            jsonValidationSW.ITRSelection("3", "");
        }

        private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number");
        }

        /// <summary>
        /// Whenever the return code changes, the receipt number and return date are reset from the
        /// stored acknowledgement fields strAckNo and strAckDate.
        /// </summary>
        private void cboReturnCode_SelectedIndexChanged(object sender, EventArgs e)
        {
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
            if (!blnLoadFormITR)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means the saved revised return exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", TextCompare: false) != 0)
                    {
                        FillITRDetails("");
                        // FillITRDetails runs first so the imported JSON is applied on top of the
                        // base details.
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            // ClearForm must come before the computation fill so none of the old
                            // ITR data remains.
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }
                    // Revised returns force the return code text and restore the stored
                    // acknowledgement number and date.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
                {
                    // Rectification shows an explanatory message and moves focus to the last-name
                    // field before loading.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", TextCompare: false) != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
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
                    // Unlike the revised and defective branches, rectification leaves
                    // cboReturnCode unchanged and restores only the acknowledgement fields.
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", TextCompare: false) != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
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
                    // Defective returns force the 139(9) response code before restoring the
                    // acknowledgement fields.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", TextCompare: false) != 0)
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

        /// <summary>
        /// Each MouseDown handler stores its grid in the shared module field
        /// TPITRMod1.activeSpread, so that field always names the grid the user last pressed on.
        /// </summary>
        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        private void sprAuditReport_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditReport;
        }

        private void sprsal171_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsal171;
        }

        private void sprsal172_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal172;
        }

        private void sprsal173_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal173;
        }

        private void sprsal171_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprsal171_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprsal172_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSal172_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprsal173_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSal173_Sheet1;
                SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        /// <summary>
        /// Acts only when column 1's Tag and column 0's text are both non-empty; in Visual Basic
        /// comparison a null Tag equals "", so it is skipped too.
        /// </summary>
        private void sprValidation_CellClick(object sender, CellClickEventArgs e)
        {
            if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", TextCompare: false), Operators.CompareString(sprValidation_Sheet1.Cells[e.Row, 0].Text, "", TextCompare: false) != 0)))
            {
                object[] args;
                bool[] byRefArguments;
                bool[] array = byRefArguments = new bool[1] { true };
                // SelectTab is late-bound, so the overload (index, name or TabPage) is chosen at
                // run time from the type of column 0's Tag.
                NewLateBinding.LateCall(RuntimeHelpers.GetObjectValue(TabControl1), null, "SelectTab", args = new object[1] { RuntimeHelpers.GetObjectValue(sprValidation_Sheet1.Cells[e.Row, 0].Tag) }, null, null, byRefArguments, true);
                if (array[0])
                {
                    // The by-ref argument flag lets any value written back to the argument be
                    // stored again in column 0's Tag.
                    sprValidation_Sheet1.Cells[e.Row, 0].Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(args[0]));
                }
                Control child = new Control
                {
                    Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag)
                };
                child.Focus();
            }
        }
    }
}
