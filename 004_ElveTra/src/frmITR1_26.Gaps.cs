using FileSystem = Microsoft.VisualBasic.FileSystem;
using BriteRex.API21;
using BriteRex;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using static ElvaTec.clsLogin;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data;
using System.Windows.Forms;
using System;

// Members that the files of frmITR1_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR1_26
    {

		/// <summary>
		/// A plain store that attaches no handlers when a combo box is assigned. The setter is
		/// marked Synchronized, so on this instance member it locks on the form object while it
		/// assigns.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime {
			get { return _cboNewTaxRegime; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboNewTaxRegime = value;
			}
		}
		/// <summary>
		/// A plain store like cboNewTaxRegime; no events follow the control from one assignment to
		/// the next.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboNewregmOUT {
			get { return _cboNewregmOUT; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboNewregmOUT = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80DD {
			get { return _spr80DD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// The four delegates are built once before the swap. The same delegate values are
				// then removed from the old grid and added to the new one.
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.spr80DD_Advance;
				EventHandler eventHandler1 = this.spr80DD_Enter;
				EventHandler eventHandler2 = this.spr80DD_Leave;
				MouseEventHandler mouseEventHandler = this.spr80DD_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _spr80DD;
				// On the first assignment the field is still null, so nothing is detached and only
				// the attach step below runs.
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.Enter -= eventHandler1;
					spreadLocal.Leave -= eventHandler2;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				// Assigning null detaches the old grid and leaves the property empty, with nothing
				// attached.
				_spr80DD = value;
				spreadLocal = _spr80DD;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.Enter += eventHandler1;
					spreadLocal.Leave += eventHandler2;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		/// <summary>
		/// The sheet property only stores the sheet; its grid is the one that carries the handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1 {
			get { return _spr80DD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_spr80DD_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC {
			get { return _spr80GGC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// spr80GGC has the same four handlers as spr80DD plus a Change handler, so cell
				// edits also reach spr80GGC_Change.
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.spr80GGC_Advance;
				MouseEventHandler mouseEventHandler = this.spr80GGC_MouseDown;
				EventHandler eventHandler1 = this.spr80GGC_Leave;
				EventHandler eventHandler2 = this.spr80GGC_Enter;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler3 = this.spr80GGC_Change;
				FarPoint.Win.Spread.FpSpread spreadLocal = _spr80GGC;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.MouseDown -= mouseEventHandler;
					spreadLocal.Leave -= eventHandler1;
					spreadLocal.Enter -= eventHandler2;
					spreadLocal.Change -= eventHandler3;
				}
				_spr80GGC = value;
				spreadLocal = _spr80GGC;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.MouseDown += mouseEventHandler;
					spreadLocal.Leave += eventHandler1;
					spreadLocal.Enter += eventHandler2;
					spreadLocal.Change += eventHandler3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1 {
			get { return _spr80GGC_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_spr80GGC_Sheet1 = value;
			}
		}
		/// <summary>
		/// This grid and its sheet wire no events, so edits in this grid raise nothing through
		/// these properties.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls {
			get { return _sprOSAccruDtls; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1 {
			get { return _sprOSAccruDtls_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprTxPayment {
			get { return _sprTxPayment; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// sprTxPayment wires Advance, Change and MouseDown, but not Enter or Leave.
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprTxPayment_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = this.sprTxPayment_Change;
				MouseEventHandler mouseEventHandler = this.sprTxPayment_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprTxPayment;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.Change -= eventHandler1;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				_sprTxPayment = value;
				spreadLocal = _sprTxPayment;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.Change += eventHandler1;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTxPayment_Sheet1 {
			get { return _sprTxPayment_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprTxPayment_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType {
			get { return _sprclauseiv7provisio139iType; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// Only MouseDown and Advance move with this grid when it is reassigned.
				MouseEventHandler mouseEventHandler = this.sprclauseiv7provisio139iType_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprclauseiv7provisio139iType_Advance;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprclauseiv7provisio139iType;
				if (spreadLocal != null) {
					spreadLocal.MouseDown -= mouseEventHandler;
					spreadLocal.Advance -= eventHandler;
				}
				_sprclauseiv7provisio139iType = value;
				spreadLocal = _sprclauseiv7provisio139iType;
				if (spreadLocal != null) {
					spreadLocal.MouseDown += mouseEventHandler;
					spreadLocal.Advance += eventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1 {
			get { return _sprclauseiv7provisio139iType_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprclauseiv7provisio139iType_Sheet1 = value;
			}
		}
		/// <summary>
		/// The 80GGC text boxes and txtDeduction are plain stores; changing their text raises no
		/// handler through these setters.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80GGCCash {
			get { return _txt80GGCCash; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCCash = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCOther {
			get { return _txt80GGCOther; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCOther = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCTotal {
			get { return _txt80GGCTotal; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCTotal = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt {
			get { return _txt80GGCeligibleamt; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCeligibleamt = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeduction {
			get { return _txtDeduction; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtDeduction = value;
			}
		}

        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            // The error state is cleared before the work and again after logging, so the state set
            // in the catch block belongs only to this call.
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                // The cursor returns to the default only when WordPopulation finishes without
                // throwing. After an exception it keeps whatever WordPopulation left.
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                // LogError takes the location by reference, so the location has to sit in a local
                // variable. It is logged first and then ReportErrors runs.
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Saves the return as one file per assessee, year and return type under DBPath\ITR.
        /// Example: assessee 12, year text Y and type Revised give DBPath\ITR\ITR-4S 12 YR; type
        /// Original gives the same name without the R.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                // The flag is set true for the save and set back to false only at the end of the
                // try block. An early return or an exception leaves it true.
                blnSaveReturn = true;
                string strPath;
                // An empty shared-folder path stops the save before any file or folder is touched.
                if ( Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D");
                }

                else
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY);
                }
                // The ITR folder is created when it is absent, so the first save under a new
                // DBPath still has a folder to write into.
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                // Any earlier file at the same path is deleted before the new one is written.
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                // GenerateJson's result is converted with Conversions.ToBoolean. A false result
                // shows an error message with empty text, but the database copy and the Form Saved
                // label still follow.
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // When blnSaveinDB is set, the file just written is also passed to clsSaveXMLtoDB
                // under the kind ITR4.
                if (TPITRMod1.blnSaveinDB)
                {
                    var objsavedb = new clsSaveXMLtoDB();
                    objsavedb.savefilestoDB("ITR4", strPath);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;
                blnSaveReturn = false;
            }
            catch (Exception exc)
            {
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string strFunctionName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strFunctionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
		/// <summary>
		/// Runs when the return type changes. It works out the four saved-file paths, fills the
		/// acknowledgement boxes, and then either loads the matching saved file or offers to refill
		/// from the computation.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			// The acknowledgement number and date are copied before the load guard, so they are
			// refreshed even during form load.
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			// While the form is loading the handler stops here, so the load itself decides what
			// data is shown.
			if (blnLoadFormITR)
			{
				return;
			}
			if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
			{
				// FileSystem.Dir returns an empty string when no file matches. A non-empty result
				// therefore means a saved revised return exists, and it is imported.
				if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised), "", TextCompare: false) != 0)
				{
					ImportJSon(streReturnFileRevised);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					// The form is cleared and refilled from the computation only when the user
					// answers Yes. The click handler is called directly with a null sender and
					// null arguments.
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				// The return code is set on every revised selection, whichever way the data was
				// filled.
				cboReturnCode.Text = "17-Revised Return-139(5)";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
			{
				// Rectification first shows its explanatory message and moves focus to the
				// last-name box. It then loads or refills like the other types but leaves the
				// return code unchanged.
				TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
				txtLastName.Focus();
				if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation), "", TextCompare: false) != 0)
				{
					ImportJSon(streReturnFileIntimation);
					lblFillFrom.Text = "Fill from Saved Data";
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
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
			{
				if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective), "", TextCompare: false) != 0)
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
				// A defective return sets code 18 after the data step, in the same position as the
				// revised branch sets its code.
				cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
			}
			else if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", TextCompare: false) != 0)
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

        /// <summary>
        /// Hands validation to JsonValidationSW, calling ITRSelection with "4" and an empty second
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            var objValidateJson = new JsonValidationSW();
            objValidateJson.ITRSelection("4", "");
        }
    }
}
