/*
 * Partial Windows Forms class for an ITR-5 return screen. The control properties store each
 * control and, where a TextChanged handler is wired, move that handler from the old control to the
 * new one. ClearForm walks the spreadsheet grids on every tab, clearing or resetting each
 * according to its name, then rebuilds the fixed rows and button cells later code expects. The
 * click handlers tie this together: saving builds a file name from the shared path, assessee
 * number, assessment year and return type, then writes JSON through GenerateJson. Importing clears
 * the form before loading a JSON file, and uploading either opens a separate upload form or runs a
 * login task in the background.
 */
using CellType = FarPoint.Win.Spread.CellType;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Microsoft.VisualBasic.FileIO;

using System.IO;
using System.IO.Compression;
using System.Xml;
using Formatting = Newtonsoft.Json.Formatting;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using OpenQA.Selenium;
using BriteRex.API21;
namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// The setter takes the handler off the old text box before attaching it to the new one, so
		/// a replaced control stops raising it and the handler is never attached twice;
		/// Synchronized makes the setter hold a lock on the form instance while it runs.
		/// </summary>
		internal virtual TextBox txtITRUHP
		{
			get
			{
				return _txtITRUHP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// txtITRUHP, txtITRUOS, txtITRUBP and txtITRUSal all share this one handler, so an
				// edit in any of the four runs the same code.
				System.EventHandler obj = txtITRUSal_TextChanged;
				var withEventsField_txtITRUHP = _txtITRUHP;
				if (withEventsField_txtITRUHP != null)
				{
					withEventsField_txtITRUHP.TextChanged -= obj;
				}
				_txtITRUHP = value;
				withEventsField_txtITRUHP = _txtITRUHP;
				if (withEventsField_txtITRUHP != null)
				{
					withEventsField_txtITRUHP.TextChanged += obj;
				}
			}
		}
		/// <summary>
		/// Label properties like this one only store the control; no events are wired.
		/// </summary>
		internal virtual Label Label587
		{
			get
			{
				return _Label587;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label587 = value;
			}
		}
		internal virtual TextBox txtITRUOS
		{
			get
			{
				return _txtITRUOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtITRUSal_TextChanged;
				var withEventsField_txtITRUOS = _txtITRUOS;
				if (withEventsField_txtITRUOS != null)
				{
					withEventsField_txtITRUOS.TextChanged -= obj;
				}
				_txtITRUOS = value;
				withEventsField_txtITRUOS = _txtITRUOS;
				if (withEventsField_txtITRUOS != null)
				{
					withEventsField_txtITRUOS.TextChanged += obj;
				}
			}
		}
		internal virtual Label Label588
		{
			get
			{
				return _Label588;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label588 = value;
			}
		}
		internal virtual Label Label589
		{
			get
			{
				return _Label589;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label589 = value;
			}
		}
		internal virtual Label Label590
		{
			get
			{
				return _Label590;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label590 = value;
			}
		}
		/// <summary>
		/// Unlike the four boxes that share txtITRUSal_TextChanged, this box has no handler, so
		/// typing here starts no further code.
		/// </summary>
		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return _txtITRUTotIncPartBTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUTotIncPartBTI = value;
			}
		}
		internal virtual TextBox txtITRUBP
		{
			get
			{
				return _txtITRUBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtITRUSal_TextChanged;
				var withEventsField_txtITRUBP = _txtITRUBP;
				if (withEventsField_txtITRUBP != null)
				{
					withEventsField_txtITRUBP.TextChanged -= obj;
				}
				_txtITRUBP = value;
				withEventsField_txtITRUBP = _txtITRUBP;
				if (withEventsField_txtITRUBP != null)
				{
					withEventsField_txtITRUBP.TextChanged += obj;
				}
			}
		}
		internal virtual Label Label591
		{
			get
			{
				return _Label591;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label591 = value;
			}
		}
		internal virtual Label Label592
		{
			get
			{
				return _Label592;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label592 = value;
			}
		}
		/// <summary>
		/// The refundable box is wired to the payable box's handler, so edits to either amount run
		/// the same code.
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
				System.EventHandler obj = txtITRUAmtPayable_TextChanged;
				var withEventsField_txtITRUAmtRefundable = _txtITRUAmtRefundable;
				if (withEventsField_txtITRUAmtRefundable != null)
				{
					withEventsField_txtITRUAmtRefundable.TextChanged -= obj;
				}
				_txtITRUAmtRefundable = value;
				withEventsField_txtITRUAmtRefundable = _txtITRUAmtRefundable;
				if (withEventsField_txtITRUAmtRefundable != null)
				{
					withEventsField_txtITRUAmtRefundable.TextChanged += obj;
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
				System.EventHandler obj = txtITRUSal_TextChanged;
				var withEventsField_txtITRUSal = _txtITRUSal;
				if (withEventsField_txtITRUSal != null)
				{
					withEventsField_txtITRUSal.TextChanged -= obj;
				}
				_txtITRUSal = value;
				withEventsField_txtITRUSal = _txtITRUSal;
				if (withEventsField_txtITRUSal != null)
				{
					withEventsField_txtITRUSal.TextChanged += obj;
				}
			}
		}
		internal virtual Label Label593
		{
			get
			{
				return _Label593;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label593 = value;
			}
		}
		internal virtual Label Label594
		{
			get
			{
				return _Label594;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label594 = value;
			}
		}
		internal virtual Label Label595
		{
			get
			{
				return _Label595;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label595 = value;
			}
		}
		internal virtual Label Label596
		{
			get
			{
				return _Label596;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label596 = value;
			}
		}
		internal virtual Label Label597
		{
			get
			{
				return _Label597;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label597 = value;
			}
		}
		internal virtual Label Label598
		{
			get
			{
				return _Label598;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label598 = value;
			}
		}
		internal virtual Label Label599
		{
			get
			{
				return _Label599;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label599 = value;
			}
		}
		internal virtual Label Label600
		{
			get
			{
				return _Label600;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label600 = value;
			}
		}
		internal virtual Label Label601
		{
			get
			{
				return _Label601;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label601 = value;
			}
		}
		/// <summary>
		/// Plain stored property; no event is attached to the check box here.
		/// </summary>
		internal virtual CheckBox chkPDF
		{
			get
			{
				return _chkPDF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}
		internal virtual Label Label602
		{
			get
			{
				return _Label602;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label602 = value;
			}
		}
		internal virtual Label Label603
		{
			get
			{
				return _Label603;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label603 = value;
			}
		}
		/// <summary>
		/// Plain stored property; the masked box raises no handler from this class.
		/// </summary>
		internal virtual MaskedTextBox mskDate148
		{
			get
			{
				return _mskDate148;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDate148 = value;
			}
		}
		/// <summary>
		/// Edits to the DIN box run txtDINNo_TextChanged through the same detach-then-attach
		/// pattern.
		/// </summary>
		internal virtual TextBox txtDINNo
		{
			get
			{
				return _txtDINNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDINNo_TextChanged;
				var withEventsField_txtDINNo = _txtDINNo;
				if (withEventsField_txtDINNo != null)
				{
					withEventsField_txtDINNo.TextChanged -= obj;
				}
				_txtDINNo = value;
				withEventsField_txtDINNo = _txtDINNo;
				if (withEventsField_txtDINNo != null)
				{
					withEventsField_txtDINNo.TextChanged += obj;
				}
			}
		}
		internal virtual Label Label604
		{
			get
			{
				return _Label604;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label604 = value;
			}
		}

		/// <summary>
		/// Resets the return to an empty state. The details group is hidden and FillITRDetails gets
		/// an empty value before the grids are touched. The text of each tab's controls is cleared
		/// after its grids.
		/// </summary>
		private void ClearForm()
        {
            grbITRDetails.Visible = false;

            FillITRDetails("");
            CellType.ButtonCellType objBtnCell;

            foreach (TabPage oPage in TabControl1.TabPages)
            {
                foreach (Control c in oPage.Controls)
                {
                    if (c is FarPoint.Win.Spread.FpSpread)
                    {
                        var spr = (FarPoint.Win.Spread.FpSpread)c;
                        // Start column and start row for clearing; both stay 0 for any grid whose
                        // name is not listed below.
                        byte Colsno = 0;
                        byte bytRowindex = 0;
                        string strColName;
                        strColName = ((FpSpread)c).Name;
                        // The grid's name picks where clearing starts, so header rows and label
                        // columns on the left survive. For example, sprSchBP is cleared from
                        // column 5 onward.
                        switch (strColName)
                        {
                            case "sprCurrYearSetoff":
                            case "sprHouseProperty":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprDeduction35":
                                Colsno = 1;
                                break;
                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                                Colsno = 2;
                                break;
                            case "sprSCHAMT":
                                Colsno = 3;
                                break;
                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                Colsno = 4;
                                break;
                            case "sprSchBP":
                                Colsno = 5;
                                break;
                            // These two grids get the same settings as the first group: start at
                            // row 0, column 1.
                            case "sprOtherGross":
                            case "sprSec160":
                                Colsno = 1;
                                bytRowindex = 0;
                                break;
                            // Column 5 of the first two rows is blanked here because the general
                            // loop below starts at row 7 for this grid and would skip them.
                            case "sprSchAMTC":
                                spr.ActiveSheet.Cells[0, 5].Text = "";
                                spr.ActiveSheet.Cells[1, 5].Text = "";
                                bytRowindex = 7;
                                Colsno = 1;
                                break;
                            // The land capital-gain grids keep their first two rows and first four
                            // columns; the button rows in them are rebuilt after the loop.
                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                bytRowindex = 2;
                                Colsno = 4;
                                break;
                            case "sprBalanceSheet":
                            case "sprVDA":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                // Inside a switch within a foreach, continue moves on to the next
                                // control, so these grids are left untouched by the clearing
                                // below.
                                continue;
                            default:
                                break;
                        }

                        // Both values still 0 means the grid was not named above. Setting RowCount
                        // to 0 drops every row, and setting it to 2 leaves two fresh blank rows.
                        if (bytRowindex == 0 & Colsno == 0)
                        {
                            ((FpSpread)c).ActiveSheet.RowCount = 0;
                            ((FpSpread)c).ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            // The bounds come from the non-empty counts, so an empty sheet gives
                            // an upper bound of -1 and the loop does not run. For example,
                            // sprSTCGLand with 15 non-empty rows and 6 non-empty columns clears
                            // rows 2 to 14 and columns 4 to 5.
                            for (int row = bytRowindex, loopTo = checked(((FpSpread)c).ActiveSheet.NonEmptyRowCount - 1); row <= loopTo; row++)
                            {
                                for (int j = Colsno, loopTo1 = checked(((FpSpread)c).ActiveSheet.NonEmptyColumnCount - 1); j <= loopTo1; j++)
                                {
                                    // Check box cells are unticked by value, since blanking their
                                    // text would not reset them.
                                    if (((FpSpread)c).ActiveSheet.Cells[row, j].CellType is CellType.CheckBoxCellType)
                                        ((FpSpread)c).ActiveSheet.Cells[row, j].Value = false;
                                    // Only cells without a formula are blanked, so computed cells
                                    // keep their formulas and show fresh results once the inputs
                                    // are empty.
                                    if (string.IsNullOrEmpty(((FpSpread)c).ActiveSheet.Cells[row, j].Formula))
                                        ((FpSpread)c).ActiveSheet.Cells[row, j].Text = "";
                                }
                            }
                        }
                    }
                }
                // The page is passed as an object because ClearControlText takes its argument by
                // ref as object.
                object Ctrl = oPage;
                TPITRMod1.ClearControlText(ref Ctrl);
            }

            // The assessment year goes back into the first cell of sprSchUD after the tab clearing
            // has blanked it.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Setting RowCount to 0 and then 1 empties each deduction grid and the VDA grid down
            // to a single blank row.
            sprCGDeduction54D_Sheet1.RowCount = 0;
            sprCGDeduction54G_Sheet1.RowCount = 0;
            sprCGDeduction54GA_Sheet1.RowCount = 0;
            sprCGDeduction54D_Sheet1.RowCount = 1;
            sprCGDeduction54G_Sheet1.RowCount = 1;
            sprCGDeduction54GA_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 1;
            // One ButtonCellType instance labelled Details is shared by every button cell set
            // below.
            objBtnCell = new CellType.ButtonCellType();
            objBtnCell.Text = "Details";
            int loopTo2 = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
            // Row 12 of sprSTCGLand gets a Details button with value "0" in every column from 4 to
            // the last one, restoring what the earlier clearing blanked.
            for (i = 4; i <= loopTo2; i = checked(i + 1))
            {
                sprSTCGLand_Sheet1.Cells[12, i].CellType = objBtnCell;
                sprSTCGLand_Sheet1.Cells[12, i].Value = "0";
            }
            int loopTo3 = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
            // The same rebuild for sprLTCGLand, where the button row is row 13.
            for (i = 4; i <= loopTo3; i = checked(i + 1))
            {
                sprLTCGLand_Sheet1.Cells[13, i].CellType = objBtnCell;
                sprLTCGLand_Sheet1.Cells[13, i].Value = "0";
            }

            // In sprSTCG only column 4 of rows 50, 53 and 61 carries Details buttons, each reset
            // to "0".
            sprSTCG_Sheet1.Cells[50, 4].CellType = objBtnCell;
            sprSTCG_Sheet1.Cells[50, 4].Value = "0";
            sprSTCG_Sheet1.Cells[53, 4].CellType = objBtnCell;
            sprSTCG_Sheet1.Cells[53, 4].Value = "0";
            sprSTCG_Sheet1.Cells[61, 4].CellType = objBtnCell;
            sprSTCG_Sheet1.Cells[61, 4].Value = "0";

            // These two sheets are cleared over their whole non-empty area from the top-left cell;
            // the final true clears data only and keeps formatting.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
        }

        /// <summary>
        /// With ChkuploadITR ticked, the upload form is shown and brought forward. Otherwise a new
        /// BackgroundWorker is made on each click and runs the login work off the UI thread, with
        /// its completion handler called when it ends.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {

            var oWorkUploadReturn = new System.ComponentModel.BackgroundWorker();

            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                oWorkUploadReturn.DoWork += bwDitLogin_DoWork;
                oWorkUploadReturn.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
                oWorkUploadReturn.RunWorkerAsync();
            }
        }

        private string GetStatus_SubStatus()
        {
            string GetStatus_SubStatusRet = default;
            return GetStatus_SubStatusRet;
        }



        /// <summary>
        /// blnSaveReturn is set to true before any check, so it stays true even when the save stops
        /// early.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            blnSaveReturn = true;
            // An empty shared folder path stops the save with a message, since every file name
            // below is built from it.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give Shared folder path In Application Settings.After that Click here To Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            string strFName;

            // The return type adds a one-letter suffix: Revised gives R, Rectification gives I,
            // Defective gives D, and any other text gives none. For example, assessee number 12
            // and year value A with Revised give DBPath + "\ITR\ITR-5 12 AR".
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                strFName = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                strFName = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFName = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFName = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }
            // The ITR subfolder is created when missing so GenerateJson has a folder to write
            // into.
            var _folderPath = TPITRMod1.DBPath + @"\ITR" ;
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(_folderPath))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(_folderPath);
            }
            // Any earlier file with the same name is deleted first, so GenerateJson writes a new
            // file.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFName))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFName);
            // A false result only shows an error message with empty text; the database copy and
            // the status label below still run.
            if (!GenerateJson(strFName))
                TPITRMod1.ShowErrorMessage("");
            // When saving to the database is on, the file is also passed to savefilestoDB under
            // the key "ITR5".
            if (TPITRMod1.blnSaveinDB)
            {
                var wss = new clsSaveXMLtoDB();
                wss.savefilestoDB("ITR5", strFName);
            }
            
            // The label turns red with "Form Saved" to show where the current data came from.
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = System.Drawing.Color.Red;
        }

        /// <summary>
        /// The dialog is limited to .json files; anything other than Cancel goes ahead with the
        /// import.
        /// </summary>
        private void PicImportXML_Click(object sender, EventArgs e)
        {
            OpenFileDialog oOpenFile = new OpenFileDialog();
            oOpenFile.DefaultExt = ".json";
            oOpenFile.Filter = "json File (*.json)|*.json";
            if (oOpenFile.ShowDialog() != DialogResult.Cancel)
            {


                // The form is cleared first so values from an earlier return cannot mix with the
                // imported ones.
                ClearForm();
                ImportFromJson(oOpenFile.FileName);

                // After import the label turns blue and btnSaveToComputation is shown.
                lblFillFrom.Text = "Form json File";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                btnSaveToComputation.Visible = true;
            }
        }

        /// <summary>
        /// Validation is run with 0 as its argument.
        /// </summary>
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckXMLFileForValidation(0);
        }
    }
}
