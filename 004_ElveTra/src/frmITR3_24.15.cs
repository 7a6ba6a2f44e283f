/*
 * Event handlers for an ITR-3 entry form. Several spreads add a row when the user advances forward
 * from their edge, and a mouse-down on a spread records it in the shared TPITRMod1.activeSpread.
 * Changing the return type builds four saved-file paths and then either loads the matching saved
 * JSON or asks whether to refill the form from the computation. Clicking a row in the validation
 * grid switches to the tab stored in that row's first cell.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Timers;
namespace ElveTra {
    public partial class frmITR3_24 : System.Windows.Forms.Form {
        /// <summary>
        /// Grows the TDS 26QB sheet by one row when the user advances forward.
        /// </summary>
        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            // Only forward advance adds a row, so a sheet of 5 rows becomes 6. The count goes
            // through late-bound addition and then back to an integer.
            if (e.AdvanceNext) sprTDS26QB_Sheet1.RowCount = Conversions.ToInteger(Operators.AddObject(sprTDS26QB_Sheet1.RowCount, 1));
        }

        private void picValidateXML_Click(object sender, EventArgs e)
        {
            // Passes "3" and an empty string to the validator's ITRSelection. The validation work
            // itself happens in that call.
            var validator = new JsonValidationSW();
            validator.ITRSelection("3", "");
        }

        private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Non Return Acknowledgement Number");
        }

        /// <summary>
        /// Any change of return code resets the receipt number and return date to the stored
        /// strAckNo and strAckDate values.
        /// </summary>
        private void cboReturnCode_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = strAckNo;
            mskRetDate.Text = strAckDate;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // All four paths share "<DBPath>\ITR\ITR-3 <assessee> <AY>" and differ only in the
            // suffix. With assessee 12 and AY "2024-25", the revised path ends "ITR-3 12
            // 2024-25R". Intimation ends in "I" and defective ends in "D".
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-3 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-3 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-3 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-3 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "D";
            // The paths are rebuilt on every change. Loading and prompting happen only when
            // blnLoadFormITR is false, so this handler does nothing more while that flag is set.
            if (blnLoadFormITR == false)
            {
                if (cboReturnType.Text == "Revised")
                {
                    // Dir returns the file name when the file exists and an empty string
                    // otherwise. The ?? "" also treats a null result as "not found".
                    if ((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal) ?? "") != "")
                    {
                        // FillITRDetails("") runs before the import, so the saved JSON is applied
                        // on top of whatever that call leaves in the form.
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else
                    {
                        // With no saved revised file, Yes clears the form and calls the
                        // computation-fill handler with null sender and args. No keeps the current
                        // data and labels it as original.
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                        }
                    }
                    // Return code and acknowledgement fields are set in both branches. The return
                    // stops execution from reaching the default load of the base file below.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }
                if (cboReturnType.Text == "Rectification")
                {
                    // Rectification shows an explanatory message and moves focus to txtLastName
                    // before loading. Unlike Revised, it sets no return code, and it colours the
                    // saved-data label blue rather than red.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from" + " record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request " + "can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if ((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal) ?? "") != "")
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                        }
                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }
                // Follows the Revised pattern but uses the "D" file and sets return code 18.
                if (cboReturnType.Text == "Defective Return u/s139(9)")
                {
                    if ((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal) ?? "") != "")
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                        }
                    }
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                    return;
                }
                // Any other return type loads the base file directly, with no FillITRDetails call
                // and no prompt. Without a saved file, the label only reports that data will come
                // from the computation.
                if ((Microsoft.VisualBasic.FileSystem.Dir(streReturnFile, FileAttribute.Normal) ?? "") != "")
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

        /// <summary>
        /// These mouse-down handlers store the last pressed spread in the shared
        /// TPITRMod1.activeSpread field.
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

        /// <summary>
        /// The handler name uses lower-case "sal" but sets the sprSal172 control.
        /// </summary>
        private void sprsal172_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal172;
        }

        private void sprsal173_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal173;
        }

        /// <summary>
        /// The three salary sheets grow the same way as the 26QB sheet, one row per forward
        /// advance.
        /// </summary>
        private void sprsal171_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext) sprsal171_Sheet1.RowCount = Conversions.ToInteger(Operators.AddObject(sprsal171_Sheet1.RowCount, 1));
        }

        private void sprsal172_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext) sprSal172_Sheet1.RowCount = Conversions.ToInteger(Operators.AddObject(sprSal172_Sheet1.RowCount, 1));
        }

        private void sprsal173_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext) sprSal173_Sheet1.RowCount = Conversions.ToInteger(Operators.AddObject(sprSal173_Sheet1.RowCount, 1));
        }

        private void sprValidation_CellClick(object sender, CellClickEventArgs e)
        {
            // Acts only when the row's column 1 Tag is not "" and its column 0 text is not empty.
            // Clicking a blank or untagged row does nothing.
            if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false), Operators.CompareString(sprValidation_Sheet1.Cells[e.Row, 0].Text, "", false) != 0)))
            {
                Cell tabCell = sprValidation_Sheet1.Cells[e.Row, 0];
                object[] parameters = new object[] { tabCell.Tag };
                bool[] copyBack = new bool[] { true };
                // SelectTab is called late-bound with column 0's Tag as its argument. With
                // copy-back enabled, any value written back to the argument is then stored back
                // into that Tag.
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", parameters, null, null, copyBack, true);
                if (copyBack[0])
                {
                    tabCell.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(parameters[0]));
                }
                new Control() {
                    Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag)
                }.Focus();
            }
        }
    }
}
