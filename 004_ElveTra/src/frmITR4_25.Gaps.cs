/*
 * Holds the rest of the ITR-4 form's handlers and control properties: toolbar clicks and their
 * tooltips, saving, upload and portal login, the spreadsheet context menu, and recalculation of
 * house property and a few income totals. TPITRMod1.activeSpread is the state they share. The
 * MouseDown handlers shown here store their spread in it, and the menu handlers act on whatever it
 * holds. The control properties swap any named TextChanged or DrawItem handler from the old
 * control to the new one, so each handler follows whichever control is assigned. House property
 * figures flow from sprHouseProperty_Change through HPCalculation into the column totals. The
 * total house property income then feeds txtHousePropIncome through its TextChanged handler.
 */
using System.Drawing.Imaging;
using System.Xml.Serialization;
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using static ElvaTec.clsLogin;

// Members that the files of frmITR4_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR4_25
    {


        /// <summary>
        /// Process.Start with a web address hands it to the shell, which opens it in the default
        /// handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void Label49_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%204_Validation%20Rules_AY%202024-25_V1.0.pdf#");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            // The bracketed key in each tooltip text here is only part of the text. These handlers
            // attach no key.
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicImportJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }
		/// <summary>
		/// An empty PAN stops the print with a message. Otherwise WordITRV_Preview runs under the
		/// wait cursor.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                blnSaveReturn = true;
                string strPath;
                // With no shared path, the handler stops before touching any file.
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
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                // A false result only shows ShowErrorMessage(""); the following steps still run.
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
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

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // The tooltip shows the folder that PicSave_Click writes into, read from DBPath when
            // the mouse enters.
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR" + ") [F3]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // When ChkuploadITR is checked, the upload form is shown and brought forward.
            // Otherwise TPITRMod1.DITLogin runs instead.
            if (this.ChkuploadITR.Checked)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            // Index 11 is selected before CheckJsonFileForValidation(0) runs. SelectTab throws
            // when the control has fewer than twelve pages.
            TabControl1.SelectTab(11);
            CheckJsonFileForValidation(0);
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

		/// <summary>
		/// Assigning a new TabControl detaches TabControl1_DrawItem1 from the old control and
		/// attaches it to the new one. The handler is therefore attached once, to the current
		/// control only. The handler delegate is made before the field changes.
		/// </summary>
		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			get
			{
				return _TabControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				DrawItemEventHandler obj = TabControl1_DrawItem1;
				TabControl tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.DrawItem -= obj;
				}
				_TabControl1 = value;
				tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.DrawItem += obj;
				}
			}
		}

		/// <summary>
		/// Plain holder: the setter stores the control and wires no handler.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnType = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboStatus = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkERI
		{
			get
			{
				return _chkERI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkERI = value;
			}
		}

        /// <summary>
        /// Copies the date of birth, the ITR number 4, the e-filing password, the PAN as user id
        /// and the joined, trimmed name into the browser form's labels, then shows that form. With
        /// an empty middle name, the double space is left inside the trimmed name.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
            My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
            My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // The house property sheet holds one property per column, so deletion removes columns
            // and then reruns its change handler. All other sheets lose rows.
            if ( Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Change(null, null);
                return;
            }
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            // After rows are deleted, the matching change handler reruns so that totals fit the
            // rows that remain. Spreads not named here get no recalculation.
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprSalAllowance":
                    {
                        sprSalAllowance_Change(null, null);
                        break;
                    }

                case "sprTDSOnSalary":
                    {
                        sprTDSOnSalary_Change(null, null);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        sprTaxPayment_Change(null, null);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        sprTDSOnOthThanSal_Change(null, null);
                        break;
                    }

                case "sprTCS":
                    {
                        sprTCS_Change(null, null);
                        break;
                    }

                case "sprExemptIncome":
                    {
                        sprExemptIncome_Change(null, null);
                        break;
                    }

                case "spr80GA":
                    {
                        // Deleting from spr80GA reruns all four donation handlers, not only its
                        // own.
                        spr80GA_Change(null, null);
                        spr80GB_Change(null, null);
                        spr80GC_Change(null, null);
                        spr80GD_Change(null, null);
                        break;
                    }

                case "sprHPInterest":
                    {
                        sprHPInterest_Change(null, null);
                        break;
                    }

                case "sprInt80E":
                    {
                        sprInt80E_Change(null, null);
                        break;
                    }

                case "sprInt80EE":
                    {
                        sprInt80EE_Change(null, null);
                        break;
                    }

                case "sprInt80EEA":
                    {
                        sprInt80EEA_Change(null, null);
                        break;
                    }

                case "sprInt80EEB":
                    {
                        sprInt80EEB_Change(null, null);
                        break;
                    }

                case "spr80CDetails":
                    {
                        spr80CDetails_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns1a":
                    {
                        spr80DHealthIns1a_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns1b":
                    {
                        spr80DHealthIns1b_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns2a":
                    {
                        spr80DHealthIns2a_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns2b":
                    {
                        spr80DHealthIns2b_Change(null, null);
                        break;
                    }
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // Inserting rows changes no figures, so no change handler is rerun.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// Prints the sheet last clicked with a header of assessee name, assessment year, return
        /// name and the Tag of the focused control. A footer carries the total box that belongs to
        /// that sheet.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // strfooter stays null for sheets that set no footer, such as sprSchBA.
            string strfooter = default;
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // "/n" breaks lines inside the header string handed to PrintSpreadSheet. The footers
            // use "/fz", "/fb1" and "/r" codes in the same way.
            string strheader = Conversions.ToString("/n " + "/n Assessee Name : " + this.txtFullName.Text + "/n " + "/n A. Y.  : " + TPITRMod1.strAY + "/n " + "/n Return of Income : ITR-4S " + "/n " + "/n" + this.ActiveControl.Tag + "/n");
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTCS":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GA":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GB":
                    {
                        // The 80GB, 80GC and 80GD sheets print only when their total is above 0. A
                        // zero or empty total prints nothing.
                        if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        // sprSchBA prints only when it has a non-empty row, and then with the
                        // header alone.
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Runs the same checks and PrintSpreadSheet calls as mnuPreview_Click, sheet by sheet.
        /// Sheets not listed in the switch print nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string strfooter = default;
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string strheader = Conversions.ToString("/n " + "/n Assessee Name : " + this.txtFullName.Text + "/n " + "/n A. Y.  : " + TPITRMod1.strAY + "/n " + "/n Return of Income : ITR-4S " + "/n " + "/n" + this.ActiveControl.Tag + "/n");
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTCS":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GA":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }
            }
        }

		/// <summary>
		/// Plain holder; the date of birth it holds is also read by lblDITLogin_Click.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDOB = value;
			}
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // Hands json validation to JsonValidationSW with "4" as the return number and an empty
            // second argument.
            var objValidateJson = new JsonValidationSW();
            objValidateJson.ITRSelection("4", "");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr44AE_Change(object sender, ChangeEventArgs e)
        {
            // The box is reset to 0 and rebuilt from column 4 of every non-empty row. For example,
            // rows of 10000 and 20000 give 30000. An empty sheet leaves 0.
            txtPIncFrmHVehicles.Text = Conversions.ToString(0);
            int loopTo = (short)(spr44AE_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
                txtPIncFrmHVehicles.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) + Conversion.Val(spr44AE_Sheet1.Cells[i, 4].Value));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            // Recording the clicked spread in activeSpread is what lets the context-menu handlers
            // act on this sheet.
            TPITRMod1.activeSpread = spr80GA;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

		/// <summary>
		/// Plain holder for the deduction sheet; the setter wires nothing.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprOS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // When the row's first cell holds "NOT89A", Set80ComboCellTypeText is called with
            // "89A" for that row. The sheet is passed by reference and then assigned back to
            // sprOS_Sheet1.
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false)))
            {
                string strVal = "89A";
                short intRow = unchecked((short)e.Row);
                SheetView sheet = sprOS_Sheet1;
                TPITRMod1.Set80ComboCellTypeText(strVal, intRow, ref sheet);
                sprOS_Sheet1 = sheet;
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            // Each forward advance past the sheet appends one row, so the user can keep entering
            // Schedule BA rows.
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTDSOnSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnSalary;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTaxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTaxPayment;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            // Column 1's Tag names the control to focus and column 0's Tag is passed to SelectTab
            // through late binding. A row whose column 1 Tag is empty, or null, which these VB
            // rules compare equal to "", is skipped.
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false)))
            {
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
                string ctrls = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                // The name is searched through all child controls, and the first match gets the
                // focus.
                Control txtCtrl = this.Controls.Find(ctrls, true).FirstOrDefault();
                txtCtrl.Focus();
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            // The rebate is subtracted with no floor. Tax of 12000 with a rebate of 12000 gives 0,
            // while a larger rebate gives a negative result.
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

		internal virtual System.Windows.Forms.TextBox txtEmail
		{
			get
			{
				return _txtEmail;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail = value;
			}
		}

		/// <summary>
		/// Like txtOtherIncom below, this box runs txtBusinessIncome_TextChanged on every text
		/// change. The setter moves that handler to whichever TextBox is assigned.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHouseIncome
		{
			get
			{
				return _txtHouseIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtHouseIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtHouseIncome = value;
				textBox = _txtHouseIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
		{
			get
			{
				return _txtIntermediaryCity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIntermediaryCity = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncom
		{
			get
			{
				return _txtOtherIncom;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtOtherIncom;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtOtherIncom = value;
				textBox = _txtOtherIncom;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtPAN_LostFocus(object sender, EventArgs e)
        {
            // The PAN is upper-cased when the box loses focus, so any lower-case entry is
            // corrected before later checks read it.
            txtPAN.Text = Strings.UCase(txtPAN.Text);
        }

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPhoneNo = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
		{
			get
			{
				return _txtRetDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRetDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTDCode = value;
			}
		}

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtSalaryInterestPaid_TextChanged(object sender, EventArgs e)
        {
            // 44AE income is the vehicle income minus the interest paid, with no floor. For
            // example, 90000 - 20000 = 70000.
            txtTotal44AE.Text =  Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtTotal44AE_TextChanged(object sender, EventArgs e)
        {
            // Total business income is the sum of the 44AD, 44ADA and 44AE totals. For example,
            // 100000 + 50000 + 70000 = 220000.
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
        }
        /// <summary>
        /// The setter moves txtTotalDeduction_TextChanged from the old box to the new one, the same
        /// pattern used by the other wired properties.
        /// </summary>
        internal virtual TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalDeduction_TextChanged;
                if (_txtTotalDeduction != null) _txtTotalDeduction.TextChanged -= handler;
                _txtTotalDeduction = value;
                if (_txtTotalDeduction != null) _txtTotalDeduction.TextChanged += handler;
            }
        }


		/// <summary>
		/// Columns 1 to NonEmptyColumnCount - 1 are recalculated, and column 0 is never touched.
		/// HPCalculation rebuilds the form totals on every pass, so the totals left after the last
		/// column cover all columns.
		/// </summary>
		void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (short intCol = 1; intCol <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; intCol++)
			{
				HPCalculation(intCol);
				// A row 4 value of "False" resets row 5 to 1. This comes after HPCalculation,
				// which reads row 5 only when row 4 is "True".
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "False", false))
					sprHouseProperty_Sheet1.Cells[5, intCol].Value = 1;
			}
		}

		/// <summary>
		/// Computes one property column. Row 12 = row 10 + row 11. Row 13 = row 9 - row 12, floored
		/// at 0. Row 14 = row 13 times the row 5 share when row 4 is "True", and row 13 otherwise,
		/// rounded. Row 15 = 30% of row 14 when it is positive, rounded. Row 17 = row 15 + row 16.
		/// Row 19 = row 14 - row 17 + row 18. For example: 200000, 0 and 20000 in rows 9, 10 and 11
		/// with a share of 0.5 give 180000, then 90000, then 27000; with 50000 in row 16, row 17 is
		/// 77000 and row 19 is 13000.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			double Rent = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double MuncpltxPayable = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double MuncpltxPaid = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			double BC = MuncpltxPayable + MuncpltxPaid;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = BC;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = Rent - BC;
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;


			// Row 4 is compared with the text "True", so a checkbox value stored in any other form
			// counts as not shared.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
			else
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));

			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
				sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3));
			else
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;

			sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
			sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Text));

			// All totals are emptied and summed again over every column, not only intCol. Emptying
			// and each addition change txtTotalHousePropIncome's text, so its TextChanged handlers
			// run many times during one pass.
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			txtHPArrears.Text = "";

			for (int i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value));
				// Rows 14, 18 and 19 are rounded per column before they are added, while the other
				// rows are summed as they stand.
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value)));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value));
				txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, i].Value)));
			}
		}

		/// <summary>
		/// Plain holder for the house property sheet read by HPCalculation.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;


        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Two handlers are moved together: txtBusinessIncome_TextChanged and
                // txtTotalHousePropIncome_TextChanged. They are attached in that order, and a text
                // change raises them in that order.
                EventHandler value2 = txtBusinessIncome_TextChanged;
                EventHandler value3 = txtTotalHousePropIncome_TextChanged;
                TextBox textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }
                _txtTotalHousePropIncome = value;
                textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        private TextBox _txTownedPropertyValue;

        private TextBox _txtHPArrears;

        private TextBox _txtRentUnrealised;

        private TextBox _txtTaxesPaidToLA;

        private TextBox _txtTotal30Perct;

        private TextBox _txtTotalAnnualLetableValue;

        private TextBox _txtTotalBPlusC;

        private TextBox _txtTotalBalance;

        private TextBox _txtTotalHPIncome;

        private TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterestPayable;

		void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			// Conversion.Val turns an empty total into "0", so txtHousePropIncome never holds an
			// empty string after this runs.
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text));
		}


        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHousePropIncome = value;
            }
        }

        private TextBox _txtHousePropIncome;



        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            AcknowledgementPreview();
            Cursor = Cursors.Default;
        }
        /// <summary>
        /// The project error is cleared before WordPopulation runs. The cursor is reset only after
        /// a run that did not throw, and any exception is logged under the "frmITR3 -
        /// PicPreview_Click" label.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
    }
}
