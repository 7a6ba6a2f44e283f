/*
 * Handles the toolbar, spreadsheet and menu events of the ITR-1U return form. It fills the form
 * from stored computation data and writes the return to a JSON file, then runs validation and a
 * chain of warning checks on that file. It also jumps from a validation row to the control it
 * names, keeps the donation total boxes in step with the 80G sheets, and previews or prints the
 * sheet last clicked. State is shared through TPITRMod1: the MouseDown handlers must set
 * activeSpread before the preview or print menus can act, and the JSON handler stores the chosen
 * path in strITRFile. Numbers are read with Conversion.Val, so blank text counts as zero.
 */
#pragma warning disable format

namespace ElveTra;

using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium.Chrome;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using ElveTra.My;

public partial class frmITR1U_24 : Form
{
    private void PicFillFrmComputation_Click(object sender, EventArgs e)
    {
        Cursor = Cursors.WaitCursor;
        // Clearing runs before FillFromDataBase, so the fetched values are written onto a cleared
        // form rather than cleared afterwards.
        this.ClearForm();
        cboNewTaxRegime.Enabled = false;
        cboNewregmOUT.Enabled = false;
        // Resets the due-date choice to its first entry on every fill.
        cboITRDueDate.SelectedIndex = 0;
        this.FillFromDataBase();
        // strAckNo and strAckDate are read only after FillFromDataBase has run. The date is copied
        // only when Information.IsDate accepts it, so a blank or malformed value leaves txtRetDate
        // unchanged.
        txtAcknowNo.Text = strAckNo!;
        if (Information.IsDate(strAckDate!))
            txtRetDate.Text = strAckDate!;

        Cursor = Cursors.Default;
        lblFillFrom.Text = "Filled From Computation";
        lblFillFrom.ForeColor = Color.Blue;
        Cursor = Cursors.Default;
    }


    /// <summary>
    /// Builds a file name from the PAN, the return type and the assessment year, deletes any file
    /// already at the chosen path, generates and validates the JSON, then gathers every warning
    /// into a single message box.
    /// </summary>
    private void PicGenerateJson_Click(object sender, EventArgs e)
    {
        TPITRMod1.strsql = "Select * from DatabaseVersion";
        // Reads the Revision column of the first DatabaseVersion row and rounds it to a whole
        // number. For example, "11" gives 11, which is above 10, so the message shows and nothing
        // is generated. "10" falls through to the default case and generation continues.
        switch ((long)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())))
        {
            case var @case when  10L < @case:
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Software Services Private Limited - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

            default:
                {
                    break;
                }
        }

        // Everything below runs only when CheckFreeLicense returns true for the selected return
        // code; when it returns false the click does nothing further and shows no message.
        if (Connect.CheckFreeLicense(cboReturnCode.Text))
        {
            blnSaveReturn = false;
            var fd = new SaveFileDialog();
            // The dialog starts in the folder from the dtOption row whose KeyName is 'XMLFolder'.
            // This happens only when that row exists and the folder is present on disk; otherwise
            // the dialog keeps its default folder.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                fd.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
            fd.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
            fd.FilterIndex = 0;
            // An ERI return takes priority over the return type. For example, PAN AAAAA0000A with
            // strAY "2024-25" gives AAAAA0000A_ITR-1U_2024_N_0001, because Strings.Left keeps the
            // first four characters.
            if (chkERI.Checked)
            {
                fd.FileName = txtPAN.Text + "_ITR-1U_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
            }
            else if (cboReturnType.SelectedIndex == 1)
            {
                // Return type indexes 1, 2 and 3 add R, C or T after "1U"; the name is trimmed in
                // these branches but not in the final else branch.
                fd.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1UR" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else if (cboReturnType.SelectedIndex == 2)
            {
                fd.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1UC" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else if (cboReturnType.SelectedIndex == 3)
            {
                fd.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "1UT" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else
            {
                fd.FileName = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString() + "_" + txtPAN.Text + "1U" + Strings.Left(TPITRMod1.strAY, 4);
            }

            if (fd.ShowDialog() != DialogResult.Cancel)
            {
                TPITRMod1.strITRFile = fd.FileName;
                // Any existing file at the path is deleted first, so GenerateJson always writes a
                // new file.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                GenerateJson(TPITRMod1.strITRFile);
                // Validation runs here with argument 1, whereas the Validate Data button passes 0.
                CheckJsonFileForValidation(1);
                // Each warning is appended with a trailing CRLF, and the box appears only if at
                // least one was added.
                string strWarning = "";
                // 5000000 is Rs. 50 lakh, the limit named in the message.
                if (Conversion.Val(txtTotalIncome.Text) > 5000000d)
                {
                    strWarning = "This ITR Applicable if Taxable Income upto Rs. 50 lakh.\r\n";
                }

                // The first four tests use non-short-circuit &, but the final && means both
                // Conversions.ToDate calls run only after both IsDate checks have passed. For
                // example, a verification date in July and a form date in August give "07" and
                // "08", so the warning is added.
                if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & Operators.CompareString(txtAcknowNo.Text.Trim(), "", false) == 0 & Information.IsDate(mskFormDate.Text) && Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), false) != 0)
                {
                    strWarning = strWarning + "Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
                }

                // The income threshold for the 234F warning depends on the regime: 300000 under
                // the new regime and 250000 otherwise. In both cases the return must be Original,
                // its code must start with "12-", and the 234F fee must be zero.
                if (blnNewTaxRegime)
                {
                    if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 300000d & Conversion.Val(txtInterest234F.Text) == 0d)
                    {
                        strWarning += "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                    }
                }
                else if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 250000d & Conversion.Val(txtInterest234F.Text) == 0d)
                {
                    strWarning += "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }

                // The Aadhaar warning needs both the Aadhaar ID and Aadhaar number boxes to be
                // empty.
                if (Operators.CompareString(txtAadharId.Text, "", false) == 0 & Operators.CompareString(txtAadharNo.Text, "", false) == 0)
                {
                    strWarning += "Part A Personal Information  --  Aadhaar No. not provided\r\n";
                }

                {
                    // Each refund row marked "Yes" in column 4 has its account number from column
                    // 2 looked up in Bank for any other assessee, with single quotes doubled. A
                    // non-empty result names those assessees in the warning.
                    var withBlock = sprSchBA_Sheet1;
                    // With no non-empty rows, iLen is -1 and the loop body never runs. A row count
                    // above 32767 would throw OverflowException in the checked short cast.
                    short iLen = checked((short)(withBlock.NonEmptyRowCount - 1));
                    for (short iCntLoop = 0; iCntLoop <= iLen; iCntLoop = checked((short)unchecked(iCntLoop + 1)))
                    {
                        if (Operators.CompareString(withBlock.Cells[iCntLoop, 4].Text, "Yes", false) == 0)
                        {
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(withBlock.Cells[iCntLoop, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                            string strSql = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                            if (Operators.CompareString(strSql.ToString(), "", false) != 0)
                            {
                                strWarning = strWarning + "Bank A/C entered for Refund Details is also assign to Assessee.'" + strSql.ToString() + "'\r\n";
                            }
                        }
                    }
                }

                if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                {
                    // Sums column 2 of the Form 16 TDS sheet, rounding the running total to a
                    // whole number after each row. For example, 120000.4 gives 120000, then adding
                    // 50000.4 gives 170000.4, which rounds to 170000.
                    object AmtSalfrm16A = 0L;
                    {
                        var withBlock1 = sprTDS16AB_Sheet1;
                        short iLen = checked((short)(withBlock1.NonEmptyRowCount - 1));
                        for (short iCntLoop = 0; iCntLoop <= iLen; iCntLoop = checked((short)unchecked(iCntLoop + 1)))
                        {
                            AmtSalfrm16A = checked((long)Math.Round(Conversion.Val(AmtSalfrm16A) + Conversion.Val(withBlock1.Cells[iCntLoop, 2].Value)));
                        }
                    }

                    // Warns only when salary, perquisites and profits in lieu together come to
                    // less than the Form 16 total.
                    if (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) < Conversions.ToDouble(AmtSalfrm16A))
                    {
                        strWarning = strWarning + "Total Salary in Salary head Rs. " + (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)) + " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." + AmtSalfrm16A;
                    }
                }

                // A return code starting with "12" combined with "No" in the new-regime box adds
                // the old-regime warning.
                if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
                {
                    strWarning += "#.Old Tax Regime not applicable if Return filing after due date.";
                }

                if (Operators.CompareString(strWarning, "", false) != 0)
                {
                    MessageBox.Show(strWarning, "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }

                Cursor = Cursors.Default;
            }
        }
    }

    private void PicValidateData_Click(object sender, EventArgs e)
    {
        this.CheckJsonFileForValidation(0);
    }

    /// <summary>
    /// Each MouseEnter handler sets the hover text naming the button's action and its function key.
    /// </summary>
    private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
    {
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

    private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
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
        // The save tooltip is built each time from DBPath, so it shows the ITR folder under the
        // current data path.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
    }

    private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
    }

    private void PicValidateData_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
    }

    private void picValidateJson_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
    }

    private void sprValidation_CellClick(object sender, CellClickEventArgs e)
    {
        // Acts only when the column 1 tag of the clicked row is not empty. That tag holds the name
        // of the control to focus, and the column 0 tag identifies the tab to show.
        if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
        {
            {
                object argobj = ITRTab;
                object[] Args = new[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag };
                bool[] CopyBack = [true];
                // SelectTab is called late-bound, so the overload is chosen at run time from
                // whatever the tag holds. Because CopyBack is requested, the argument value is
                // written back into the tag afterwards.
                NewLateBinding.LateCall(argobj, null, "SelectTab", Args, null, null, CopyBack, true);
                if (CopyBack[0])
                    sprValidation_Sheet1.Cells[e.Row, 0].Tag = RuntimeHelpers.GetObjectValue(Args[0]);
            }

            // Controls.Find searches all nested controls. The tag must name an existing control,
            // because the result of FirstOrDefault is focused directly.
            Control control = ((IEnumerable<Control>)Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true)).FirstOrDefault()!;
            control.Focus();
        }
    }

    private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
    {
        // Every forward advance adds one row, so moving forward keeps extending the refund bank
        // sheet.
        if (e.AdvanceNext)
        {
            SheetView withBlock = sprSchBA_Sheet1;
            withBlock.RowCount = checked(withBlock.RowCount + 1);
        }
    }

    private void PicUploadReturn_Click(object sender, EventArgs e)
    {
        // With ChkuploadITR checked, the upload form is shown and brought to the front. Otherwise
        // the portal login runs in bwDitLogin_DoWork on a background thread, and
        // bwDitLogin_RunWorkerCompleted runs when it finishes.
        if (ChkuploadITR.Checked)
        {
            MyProject.Forms.frmOnlineUploadReturn.Show();
            MyProject.Forms.frmOnlineUploadReturn.BringToFront();
        }
        else
        {
            var bw = new BackgroundWorker();
            bw.DoWork += this.bwDitLogin_DoWork;
            bw.RunWorkerCompleted += this.bwDitLogin_RunWorkerCompleted;
            bw.RunWorkerAsync();
        }
    }

    private void spr80GA_Change(object sender, ChangeEventArgs e)
    {
        {
            var withBlock = spr80GA_Sheet1;
            // The four totals are reset to 0 before summing, so each change recomputes them from
            // scratch instead of adding to old values.
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short iLen = checked((short)(withBlock.NonEmptyRowCount - 1));
            for (short iCntLoop = 0; iCntLoop <= iLen; iCntLoop = checked((short)unchecked(iCntLoop + 1)))
            {
                // Per non-empty row, columns 7, 8, 9 and 10 add into the cash, other, total and
                // eligible boxes. For example, rows with cash 1000 and other 500, then cash 2000
                // and other 0, give cash 3000 and other 500.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), withBlock.Cells[iCntLoop, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), withBlock.Cells[iCntLoop, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), withBlock.Cells[iCntLoop, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), withBlock.Cells[iCntLoop, 10].Value));
            }
        }
    }

    private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
    {
        // During editing, column 9 is kept as column 7 plus column 8, so 1000 and 500 give 1500,
        // and the Change totals read a consistent column 9.
        spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value);
    }

    private void spr80GA_MouseDown(object sender, MouseEventArgs e)
    {
        // Records this sheet as the target for the Preview and Print menus.
        TPITRMod1.activeSpread = spr80GA;
    }

    private void mnuPreview_Click(object sender, EventArgs e)
    {
        string strFooter;
        // Without a prior MouseDown on a sheet, activeSpread is null and the user is asked to
        // click a sheet first.
        if (TPITRMod1.activeSpread is null)
        {
            MessageBox.Show("Click on sheet after that Click here.");
            return;
        }

        // "/n" is a Spread print-header line break, and ActiveControl.Tag is inserted as a caption
        // line below the return details.
        string Header = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", ActiveControl.Tag), "/n"));
        // In the footers, /fz"9" sets font size 9, /fb1 turns bold on and /r aligns right before
        // the total. The 80GB, 80GC and 80GD sheets print only when their eligible total is above
        // zero, sprSchBA prints only when it has rows, and a sheet name not listed here does
        // nothing.
        switch (TPITRMod1.activeSpread.Name ?? "")
        {
            case "sprTxPayment":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "sprTDS16A":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "spr80GA":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "spr80GB":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "spr80GC":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "spr80GD":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "sprSchBA":
                {
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, null);
                        }

                        break;
                    }
                }

            case "sprTDS16AB":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }
        }
    }

    /// <summary>
    /// Makes the same calls with the same headers and footers as mnuPreview_Click, so a change to
    /// one switch needs the same change in the other.
    /// </summary>
    private void mnuPrint_Click(object sender, EventArgs e)
    {
        string strFooter;
        if (TPITRMod1.activeSpread is null)
        {
            MessageBox.Show("Click on sheet after that Click here.");
            return;
        }

        string Header = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", ActiveControl.Tag), "/n"));
        switch (TPITRMod1.activeSpread.Name ?? "")
        {
            case "sprTxPayment":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "sprTDS16A":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "spr80GA":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }

            case "spr80GB":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "spr80GC":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "spr80GD":
                {
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        }

                        break;
                    }
                }

            case "sprSchBA":
                {
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, null);
                        }

                        break;
                    }
                }

            case "sprTDS16AB":
                {
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, strFooter);
                        break;
                    }
                }
        }
    }

    private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
    {
        // Records the sheet so the Preview and Print menus act on this TDS sheet.
        TPITRMod1.activeSpread = sprTDS16A;
    }

    private void sprTDS16AB_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTDS16AB;
    }

    private void mnuPreview_MouseDown(object sender, MouseEventArgs e)
    {
    }

    private void spr80GB_Change(object sender, ChangeEventArgs e)
    {
        {
            var withBlock = spr80GB_Sheet1;
            // Works like spr80GA_Change but uses an int counter, so the short row limit does not
            // apply here.
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            int iLen = checked(withBlock.NonEmptyRowCount - 1);
            for (int iCntLoop = 0; iCntLoop <= iLen; iCntLoop = checked(iCntLoop + 1))
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), withBlock.Cells[iCntLoop, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), withBlock.Cells[iCntLoop, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), withBlock.Cells[iCntLoop, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), withBlock.Cells[iCntLoop, 10].Value));
            }
        }
    }

    private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
    {
        // Keeps column 9 equal to column 7 plus column 8 for the row being edited, matching the
        // 80GA sheet.
        spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 8].Value);
    }

    private void spr80GB_MouseDown(object sender, MouseEventArgs e)
    {
        // Records the 80GB sheet for the Preview and Print menus, whose 80GB case prints only when
        // txtELgAmtDonationB is above zero.
        TPITRMod1.activeSpread = spr80GB;
    }
}
