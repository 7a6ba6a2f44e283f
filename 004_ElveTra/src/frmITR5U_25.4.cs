/*
 * Part of the ITR-5U return form. The control properties store designer controls and move their
 * TextChanged handlers whenever a control is replaced. ClearForm resets every tab: it blanks the
 * FarPoint spread grids from a start cell chosen by grid name, clears other controls, and then
 * restores fixed cells and "Details" buttons. The upload click either opens the online upload form
 * or starts the DIT login. The save click builds a file path from the shared folder, assessee
 * number, assessment year and return type. It then regenerates that file as JSON and optionally
 * copies it to the database.
 */
using System;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using ElveTra.My;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Backing field for the Label619 property; the attribute ties the field to the property
        /// that reads and writes it.
        /// </summary>
        [AccessedThroughProperty("Label619")]
        private Label _Label619;

        internal virtual Label Label619
        {
            get
            {
                return _Label619;
            }

            // Synchronized on an instance accessor locks on the form object, so two threads cannot
            // run this setter at the same time.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label619 = value;
            }
        }

        /// <summary>
        /// Each setter with handlers follows the same order. It detaches the handler from the old
        /// textbox, stores the new control, then attaches the handler to it. A replaced control
        /// stops raising events into the form, the new one starts, and a null on either side is
        /// skipped.
        /// </summary>
        internal virtual TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = txtITRUAmtPayable_TextChanged;
                var withBlock = _txtITRUAmtRefundable;
                if (withBlock is not null)
                {
                    withBlock.TextChanged -= value1;
                }

                _txtITRUAmtRefundable = value;
                withBlock = _txtITRUAmtRefundable;
                if (withBlock is not null)
                {
                    withBlock.TextChanged += value1;
                }
            }
        }

        internal virtual TextBox txtITRUSal
        {
            get
            {
                return _txtITRUSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = txtITRUSal_TextChanged;
                var withBlock = _txtITRUSal;
                if (withBlock is not null)
                {
                    withBlock.TextChanged -= value1;
                }

                _txtITRUSal = value;
                withBlock = _txtITRUSal;
                if (withBlock is not null)
                {
                    withBlock.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label620
        {
            get
            {
                return _Label620;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label620 = value;
            }
        }

        internal virtual Label Label621
        {
            get
            {
                return _Label621;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label621 = value;
            }
        }

        internal virtual Label Label622
        {
            get
            {
                return _Label622;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label622 = value;
            }
        }

        internal virtual Label Label623
        {
            get
            {
                return _Label623;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label623 = value;
            }
        }

        internal virtual Label Label624
        {
            get
            {
                return _Label624;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label624 = value;
            }
        }

        internal virtual Label Label625
        {
            get
            {
                return _Label625;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label625 = value;
            }
        }

        internal virtual Label Label626
        {
            get
            {
                return _Label626;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label626 = value;
            }
        }

        internal virtual Label Label627
        {
            get
            {
                return _Label627;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label627 = value;
            }
        }

        internal virtual Label Label628
        {
            get
            {
                return _Label628;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label628 = value;
            }
        }

        internal virtual Label Label629
        {
            get
            {
                return _Label629;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label629 = value;
            }
        }

        internal virtual Label Label605
        {
            get
            {
                return _Label605;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label605 = value;
            }
        }

        /// <summary>
        /// The grid-details group is hidden and FillITRDetails gets an empty string before the tabs
        /// are walked. After the walk, cells are restored that the blanking loop has just emptied.
        /// </summary>
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            FillITRDetails("");
            foreach (TabPage tab in TabControl1.TabPages)
            {
                foreach (Control cnt in tab.Controls)
                {
                    // Only FpSpread controls placed directly on a tab page are handled here.
                    // Controls nested inside containers on the page are left to ClearControlText
                    // below.
                    if (cnt is FpSpread spr)
                    {
                        var col = 0;
                        var row = 0;
                        string switchExpr = cnt.Name;
                        // The case picks the first row and column to blank, so header and label
                        // cells to the left or above stay intact. A null name becomes "" and
                        // matches no case, leaving both at zero.
                        switch (switchExpr ?? "")
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprDeduction35":
                                {
                                    col = 1;
                                    break;
                                }
                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                                {
                                    col = 2;
                                    break;
                                }
                            case "sprSCHAMT":
                                {
                                    col = 3;
                                    break;
                                }
                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                {
                                    col = 4;
                                    break;
                                }
                            case "sprSchBP":
                                {
                                    col = 5;
                                    break;
                                }
                            case "sprOtherGross":
                            case "sprSec160":
                                {
                                    col = 1;
                                    break;
                                }
                            // sprSchAMTC also has two column-5 cells in its first rows emptied,
                            // because blanking for this grid only starts at row 7.
                            case "sprSchAMTC":
                                {
                                    spr.ActiveSheet.Cells[0, 5].Text = "";
                                    spr.ActiveSheet.Cells[1, 5].Text = "";
                                    row = 7;
                                    col = 1;
                                    break;
                                }
                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                {
                                    row = 2;
                                    col = 4;
                                    break;
                                }
                            case "sprBalanceSheet":
                            case "sprVDA":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                {
                                    // In C#, continue inside a switch moves on to the next control
                                    // in the foreach. These grids are therefore neither blanked
                                    // nor resized here.
                                    continue;
                                }
                        }
                        // Grids that match no case reach this branch. Setting the row count to 0
                        // discards every row, and setting it back to 2 leaves two empty rows.
                        if (col == 0 & row == 0)
                        {
                            spr.ActiveSheet.RowCount = 0;
                            spr.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            // The range is bounded by the non-empty extent. For example, with a
                            // start row of 7 and a NonEmptyRowCount of 10, rows 7 to 9 are
                            // cleared. An empty sheet gives -1 and the loop does not run.
                            var MaxRows = spr.ActiveSheet.NonEmptyRowCount - 1;
                            for (int j = row, loopTo = MaxRows; j <= loopTo; j++)
                            {
                                for (int k = col, loopTo1 = spr.ActiveSheet.NonEmptyColumnCount - 1; k <= loopTo1; k++)
                                {
                                    // Checkbox cells are unchecked by value, since clearing their
                                    // text alone would not change their state.
                                    if (spr.ActiveSheet.Cells[j, k].CellType is CheckBoxCellType)
                                    {
                                        spr.ActiveSheet.Cells[j, k].Value = false;
                                    }

                                    // Only cells without a formula lose their text, so totals
                                    // computed by formulas keep working after the reset.
                                    if ((spr.ActiveSheet.Cells[j, k].Formula ?? "") == (""))
                                    {
                                        spr.ActiveSheet.Cells[j, k].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }

                // ClearControlText takes an object by reference, so the tab page is passed through
                // a local object variable.
                object ctl = tab;
                TPITRMod1.ClearControlText(ref ctl);
            }

            // The first cell of sprSchUD is refilled with the current assessment year after the
            // tab walk has cleared it.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Each deduction grid and sprVDA is cut to zero rows and then given one, which leaves
            // a single blank entry row however many rows existed before.
            sprCGDeduction54D_Sheet1.RowCount = 0;
            sprCGDeduction54G_Sheet1.RowCount = 0;
            sprCGDeduction54GA_Sheet1.RowCount = 0;
            sprCGDeduction54D_Sheet1.RowCount = 1;
            sprCGDeduction54G_Sheet1.RowCount = 1;
            sprCGDeduction54GA_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 1;
            // A single ButtonCellType instance labelled "Details" is assigned to every button cell
            // below.
            var ctlbtn = new ButtonCellType();
            ctlbtn.Text = "Details";
            int loopTo2 = sprSTCGLand_Sheet1.ColumnCount - 1;
            // Row 12 of sprSTCGLand gets a button with value "0" in every column from 4 to the
            // last. The blanking loop started that grid at column 4, so these cells had been
            // emptied.
            for (i = 4; i <= loopTo2; i++)
            {
                sprSTCGLand_Sheet1.Cells[12, i].CellType = ctlbtn;
                sprSTCGLand_Sheet1.Cells[12, i].Value = "0";
            }

            // The same restore is done for sprLTCGLand, on row 13.
            int loopTo3 = sprLTCGLand_Sheet1.ColumnCount - 1;
            for (i = 4; i <= loopTo3; i++)
            {
                sprLTCGLand_Sheet1.Cells[13, i].CellType = ctlbtn;
                sprLTCGLand_Sheet1.Cells[13, i].Value = "0";
            }


            // STCG
            sprSTCG_Sheet1.Cells[52, 4].CellType = ctlbtn;
            // The sprSTCG detail buttons on rows 52, 55 and 64 of column 4 are restored the same
            // way, because that grid was blanked from column 4.
            sprSTCG_Sheet1.Cells[52, 4].Value = "0";
            sprSTCG_Sheet1.Cells[55, 4].CellType = ctlbtn;
            sprSTCG_Sheet1.Cells[55, 4].Value = "0";

            sprSTCG_Sheet1.Cells[64, 4].CellType = ctlbtn;
            sprSTCG_Sheet1.Cells[64, 4].Value = "0";

            // These three grids are cleared over their non-empty extent with the data-only flag
            // set, which removes contents but keeps cell formatting.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            var bw = new System.ComponentModel.BackgroundWorker();
            // When the upload box is ticked, the upload form is shown and brought to the front.
            // Otherwise the department login routine in TPITRMod1 runs instead.
            if (ChkuploadITR.Checked)
            {
                MyProject.Forms.frmOnlineUploadReturn.Show();
                MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        private string GetStatus_SubStatus()
        {
            string GetStatus_SubStatus = default;
            return GetStatus_SubStatus;
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            // blnSaveReturn is set before any check, so it is already true even when the save
            // stops on a missing shared folder path.
            blnSaveReturn = true;
            // A null or empty shared folder path stops the save with a message, and nothing is
            // written.
            if ((TPITRMod1.DBPath ?? "") == (""))
            {
                Interaction.MsgBox("Please give Shared folder path In Application Settings." + "After that Click here To Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            string strFilePath;
            if ((cboReturnType.Text ?? "") == ("Revised"))
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5U " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if ((cboReturnType.Text ?? "") == ("Rectification"))
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5U " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if ((cboReturnType.Text ?? "") == ("Defective Return u/s139(9)"))
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5U " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5U " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            string strFPath = TPITRMod1.DBPath + @"\ITR";
            // The ITR subfolder under the shared path is created on first save if it does not
            // exist.
            if (!FileSystem.DirectoryExists(strFPath))
            {
                FileSystem.CreateDirectory(strFPath);
            }

            // Any earlier file for the same assessee, year and return type is deleted before
            // GenerateJson writes a new one at that path.
            if (FileSystem.FileExists(strFilePath))
            {
                FileSystem.DeleteFile(strFilePath);
            }

            // When GenerateJson returns false, an error message with empty text is shown. The
            // steps below still run after it.
            if (!GenerateJson(strFilePath))
            {
                TPITRMod1.ShowErrorMessage("");
            }
            // When database saving is enabled, the saved file path is handed to clsSaveXMLtoDB
            // under the key "ITR5".
            if (TPITRMod1.blnSaveinDB)
            {
                var obj = new clsSaveXMLtoDB();
                obj.savefilestoDB("ITR5", strFilePath);
            }
            // The status label is set to "Form Saved" in red once the steps above have finished.
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }
    }
}
