using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label557
        {
            get
            {
                return _Label557;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label557 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo1
        {
            get
            {
                return _txtForm10IEAAckNo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lbl10IEA_C
        {
            get
            {
                return _lbl10IEA_C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lbl10IEA_C = value;
            }
        }

        internal virtual System.Windows.Forms.Label lbl10IEA_B
        {
            get
            {
                return _lbl10IEA_B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lbl10IEA_B = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo3
        {
            get
            {
                return _txtForm10IEAAckNo3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo3 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate3
        {
            get
            {
                return _mskForm10IEADate3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate3 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cbo3
        {
            get
            {
                return _cbo3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cbo3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2
        {
            get
            {
                return _txtForm10IEAAckNo2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo2 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2
        {
            get
            {
                return _mskForm10IEADate2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label558
        {
            get
            {
                return _Label558;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label558 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cbo2
        {
            get
            {
                return _cbo2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cbo2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label559
        {
            get
            {
                return _Label559;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label561
        {
            get
            {
                return _Label561;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cbo1
        {
            get
            {
                return _cbo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cbo1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label562
        {
            get
            {
                return _Label562;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo
        {
            get
            {
                return _txtForm10IEAAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label lbl10IEA_A
        {
            get
            {
                return _lbl10IEA_A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lbl10IEA_A = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label563
        {
            get
            {
                return _Label563;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label563 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label565
        {
            get
            {
                return _Label565;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label565 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label566
        {
            get
            {
                return _Label566;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label566 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprEmail
        {
            get
            {
                return _txtReprEmail;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprEmail = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprContNo
        {
            get
            {
                return _txtReprContNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprContNo = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRepCCode
        {
            get
            {
                return _txtRepCCode;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRepCCode = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtZipCode1
        {
            get
            {
                return _txtZipCode1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSecAdd
        {
            get
            {
                return _cboSecAdd;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSecAdd = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label367
        {
            get
            {
                return _Label367;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label367 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label159
        {
            get
            {
                return _Label159;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOldCY
        {
            get
            {
                return _cboOldCY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOldCY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label230
        {
            get
            {
                return _Label230;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label230 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkEdit
        {
            get
            {
                return _ChkEdit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = ChkEdit_CheckedChanged;
                if (_ChkEdit != null)
                {
                    _ChkEdit.CheckedChanged -= obj;
                }

                _ChkEdit = value;
                if (_ChkEdit != null)
                {
                    _ChkEdit.CheckedChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234I
        {
            get
            {
                return _txtInt234I;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtInt234A_TextChanged;
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged -= obj;
                }

                _txtInt234I = value;
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged += obj;
                }
            }
        }

        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            FillITRDetails("");
            foreach (System.Windows.Forms.TabPage c in TabControl1.TabPages)
            {
                foreach (object cValue in c.Controls)
                {
                    if (cValue is FarPoint.Win.Spread.FpSpread)
                    {
                        var SprForDisplay = (FarPoint.Win.Spread.FpSpread)cValue;
                        short scol = 0;
                        short erow = 0;
                        switch ((string)(((FarPoint.Win.Spread.FpSpread)cValue).Name ?? ""))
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
                                {
                                    scol = 1;
                                    break;
                                }
                            }

                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                           {
                                {
                                    scol = 2;
                                    break;
                                }
                            }

                            case "sprSCHAMT":
                           {
                                {
                                    scol = 3;
                                    break;
                                }
                            }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                           {
                                {
                                    scol = 4;
                                    break;
                                }
                            }

                            case "sprSchBP":
                           {
                                {
                                    scol = 5;
                                    break;
                                }
                            }

                            case "sprOtherGross":
                            case "sprSec160":
                           {
                                {
                                    scol = 1;
                                    break;
                                }
                            }

                            case "sprSchAMTC":
                           {
                                {
                                    SprForDisplay.ActiveSheet.Cells[0, 5].Text = "";
                                    SprForDisplay.ActiveSheet.Cells[1, 5].Text = "";
                                    erow = 7;
                                    scol = 1;
                                    break;
                                }
                            }

                            case "sprLTCGLand":
                            case "sprSTCGLand":
                           {
                                {
                                    erow = 2;
                                    scol = 4;
                                    break;
                                }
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
                                continue;
                            }
                        }

                        if (erow == 0 & scol == 0)
                        {
                            SprForDisplay.ActiveSheet.RowCount = 0;
                            SprForDisplay.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            int lastRow = checked(SprForDisplay.ActiveSheet.NonEmptyRowCount - 1);
                            for (int r = erow; r <= lastRow; r = checked(r + 1))
                            {
                                short startCol = scol;
                                int lastCol = checked(SprForDisplay.ActiveSheet.NonEmptyColumnCount - 1);
                                for (int c1 = startCol; c1 <= lastCol; c1 = checked(c1 + 1))
                                {
                                    if (SprForDisplay.ActiveSheet.Cells[r, c1].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        SprForDisplay.ActiveSheet.Cells[r, c1].Value = false;
                                    }

                                    if ((string)(SprForDisplay.ActiveSheet.Cells[r, c1].Formula ?? "") == "")
                                    {
                                        SprForDisplay.ActiveSheet.Cells[r, c1].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }

                object pageObject = c;
                TPITRMod1.ClearControlText(ref pageObject);
            }

            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            sprCGDeduction54D_Sheet1.RowCount = 0;
            sprCGDeduction54G_Sheet1.RowCount = 0;
            sprCGDeduction54GA_Sheet1.RowCount = 0;
            sprCGDeduction54D_Sheet1.RowCount = 1;
            sprCGDeduction54G_Sheet1.RowCount = 1;
            sprCGDeduction54GA_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 1;
            var objBtCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            objBtCell.Text = "Details";
            int lastStcgLandCol = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
            for (i = 4; i <= lastStcgLandCol; i = checked(i + 1))
            {
                sprSTCGLand_Sheet1.Cells[12, i].CellType = objBtCell;
                sprSTCGLand_Sheet1.Cells[12, i].Value = "0";
            }

            int lastLtcgLandCol = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
            for (i = 4; i <= lastLtcgLandCol; i = checked(i + 1))
            {
                sprLTCGLand_Sheet1.Cells[13, i].CellType = objBtCell;
                sprLTCGLand_Sheet1.Cells[13, i].Value = "0";
            }

            sprSTCG_Sheet1.Cells[50, 4].CellType = objBtCell;
            sprSTCG_Sheet1.Cells[50, 4].Value = "0";
            sprSTCG_Sheet1.Cells[53, 4].CellType = objBtCell;
            sprSTCG_Sheet1.Cells[53, 4].Value = "0";
            sprSTCG_Sheet1.Cells[61, 4].CellType = objBtCell;
            sprSTCG_Sheet1.Cells[61, 4].Value = "0";
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
        }

        private void PicUploadReturn_Click(System.Object sender, System.EventArgs e)
        {
            var blnUpload = new System.ComponentModel.BackgroundWorker();
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        private string GetStatus_SubStatus()
        {
            string strFormStatus = null;
            return strFormStatus;
        }

        private void PicSave_Click(System.Object sender, System.EventArgs e)
        {
            blnSaveReturn = true;
            if ((string)(TPITRMod1.DBPath ?? "") == "")
            {
                Microsoft.VisualBasic.Interaction.MsgBox("Please give Shared folder path In Application Settings.After that Click here To Save Data.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                return;
            }

            string strFilePath;
            if ((string)(cboReturnType.Text ?? "") == "Revised")
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if ((string)(cboReturnType.Text ?? "") == "Rectification")
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if ((string)(cboReturnType.Text ?? "") == "Defective Return u/s139(9)")
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFilePath = TPITRMod1.DBPath + @"\ITR\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            string strFileForSavingJson = TPITRMod1.DBPath + @"\ITR";
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFileForSavingJson))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFileForSavingJson);
            }

            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFilePath))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFilePath);
            }

            if (!GenerateJson(strFilePath))
            {
                TPITRMod1.ShowErrorMessage("");
            }

            if (TPITRMod1.blnSaveinDB)
            {
                var objDBSave = new clsSaveXMLtoDB();
                objDBSave.savefilestoDB("ITR5", strFilePath);
            }

            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = System.Drawing.Color.Red;
        }
    }
}
