using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR2U_25 : System.Windows.Forms.Form
{
    
    #region Methods

    private void ITR_V_Word()
    {
        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtPAN.Text, "", false) == 0)
        {
            Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
            return;
        }
        Cursor = Cursors.WaitCursor;
        Syncfusion.DocIO.DLS.WordDocument wordDocument = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR-V", Syncfusion.DocIO.FormatType.Docx);
        Syncfusion.DocIO.DLS.BookmarksNavigator bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
        var wc = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
        wc.Bold = true;
        wc.FontSize = 9f;
        wc.FontName = "Times New Roman";
        string name = txtFirstName.Text;
        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtMiddleName.Text, "", false) != 0)
        {
            name = name + " " + txtMiddleName.Text;
        }
        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtLastName.Text, "", false) != 0)
        {
            name = name + " " + txtLastName.Text;
        }
        string text = string.Empty;
        checked
        {
            System.Net.IPAddress[] addressList = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
            foreach (var IPAddress in addressList)
            {
                if (IPAddress.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                {
                    text = IPAddress.ToString();
                }
            }
            bookmarksNavigator.MoveToBookmark("PIName");
            bookmarksNavigator.InsertText(name).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("AY");
            bookmarksNavigator.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIPAN");
            bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIFilled");
            bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIFormNo");
            bookmarksNavigator.InsertText("ITR - 2").ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIAckNo");
            bookmarksNavigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIVName");
            bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PISon");
            bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIVAckNo");
            bookmarksNavigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIVCapacity");
            bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIVACCNo");
            bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PIDtOfSubmission");
            bookmarksNavigator.InsertText(DateAndTime.DateString).ApplyCharacterFormat(wc);
            bookmarksNavigator.MoveToBookmark("PiSourceAddress");
            bookmarksNavigator.InsertText(text).ApplyCharacterFormat(wc);
            wordDocument.Save(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                Process.Start(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            Cursor = Cursors.Default;
        }
    }

    #endregion Methods

    private void PicSave_Click(object sender, EventArgs e)
    {
        try
        {
            blnSaveReturn = true;

            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                return;
            }

            string fpath;
            string FName;

            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else
            if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else
            if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }
            fpath = TPITRMod1.DBPath + "\\ITR";
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(fpath))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(fpath);
            }

            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(FName))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(FName);
            }
            if (!GenerateJson(FName))
            {
                TPITRMod1.ShowErrorMessage("");
            }
            if (TPITRMod1.blnSaveinDB)
            {
                var objSaveXMLtoDB = new clsSaveXMLtoDB();
                objSaveXMLtoDB.savefilestoDB("ITR2", FName);
            }
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            string cap = "frmITR3 - PicSave_Click";
            ClsError.LogError(ref cap);
            ClsError.ReportErrors();
            ProjectData.ClearProjectError();
        }
    }

    private void sprOs2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        string sName = "";
        if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
        {
            sName = sprOS2_Sheet1.Cells[e.Row, 2].Text;
            sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
            sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
        }
    }

    private void PicValidateData_Click(object sender, EventArgs e)
    {
        CheckJsonFileForValidation(0);
    }

    private void picValidateXML_Click(object sender, EventArgs e)
    {
        var objJsonValidationJI = new JsonValidationSW();
        objJsonValidationJI.ITRSelection("2U", "");
    }

    private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        if (chkEditGCSetoff.Checked == false)
        {
            CGIntraSetoff();
        }
        checked
        {
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtTotalCG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value)), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)));
            sprBfCfLosses_Sheet1.Cells[10, 3].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(Operators.AddObject(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value, sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value), sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value), sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value), sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value);
            sprBfCfLosses_Sheet1.Cells[10, 4].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value, sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value), sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value), sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value);
        }
    }

    private void txtTotalDonations_TextChanged(object sender, EventArgs e)
    {
        txt80GAmt.Text = txtTotalDonations.Text;
    }

    private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
    {
        {
            txtGrossAgri.Text = Conversions.ToString((double)(Conversion.Val((object)(txtNetAgriIncome.Text)) - Conversion.Val((object)(txtExpenditureIncome.Text))) - Conversion.Val((object)(txtUnabsorbedAgriIncome.Text)));
            if (Conversion.Val((object)(txtGrossAgri.Text)) < 0)
            {
                txtGrossAgri.Text = Conversions.ToString(Conversion.Val(0));
            }
        }
    }

    private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        switch (e.Row)
        {
            case 49:
                {
                    pnlSTCG1.BringToFront();
                    pnlSTCG1.Visible = true;
                    pnlSTCG1.Location = new Point(158, 507);
                    pnlSTCG1.Size = new System.Drawing.Size(800, 93);
                    break;
                }

            case 57:
                {
                    pnlSTCG2.BringToFront();
                    pnlSTCG2.Visible = true;
                    pnlSTCG2.Location = new Point(10, 380);
                    pnlSTCG2.Size = new System.Drawing.Size(927, 144);
                    break;
                }
        }
    }

    private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        if (blnLoadFormITR == false)
        {
            CalculateTotalCG();
        }
    }

    private void btnSTCG1_Click(object sender, EventArgs e)
    {
        pnlSTCG1.Visible = false;
        sprSTCG1_Change(null, null);
    }

    private void btnSTCG2_Click(object sender, EventArgs e)
    {
        sprSTCG2_Change(null, null);
        var oCT = new FarPoint.Win.Spread.CellType.ButtonCellType();
        pnlSTCG2.Visible = false;
        oCT.Text = txtSTCGNotChargeableToTaxDTAA.Text;
        sprSTCG_Sheet1.Cells[57, 4].CellType = oCT;
        sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
        sprSTCG_Change(null, null);
    }

    private void sprSTCG1_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext == true)
        {
            {
                var withBlock = sprSTCG1_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }
    }

    private void sprSTCG2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext == true)
        {
            {
                var withBlock = sprSTCG2_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }
    }

    private void sprSTCG1_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        var oCT = new FarPoint.Win.Spread.CellType.ButtonCellType();
        double dblSTCG1 = 0;
        checked
        {
            int i = sprSTCG1_Sheet1.NonEmptyRowCount - 1;
            for (int n = 0; n <= i; n++)
                dblSTCG1 = dblSTCG1 + Conversion.Val(sprSTCG1_Sheet1.Cells[n, 4].Value);
            oCT.Text = Conversions.ToString(dblSTCG1);
            sprSTCG_Sheet1.Cells[49, 4].CellType = oCT;
            sprSTCG_Sheet1.Cells[49, 4].Value = dblSTCG1;
            sprSTCG_Change(null, null);
        }
    }

    private void sprSTCG2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        double fairValueOnSpec10AB = 0;
        checked
        {
            int i = sprSTCG2_Sheet1.NonEmptyRowCount - 1;
            for (int n = 0; n <= i; n++)
                fairValueOnSpec10AB = fairValueOnSpec10AB + Conversion.Val(sprSTCG2_Sheet1.Cells[n, 0].Value);
        }
        txtTotalSTCGDTAA.Text = Conversions.ToString(Math.Round(fairValueOnSpec10AB, 0));
        txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
    }

    private void btnTenantDetails_Click(object sender, EventArgs e)
    {
        if (!grbTenant.Visible)
        {
            grbTenant.Visible = true;
            grbTenant.Location = new System.Drawing.Point(11, 56);
            grbTenant.BringToFront();
            grbTenant.Size = new System.Drawing.Size(700, 200);
            grbCoOwnProperty.Visible = false;
        }
        else
        {
            grbTenant.Visible = false;
        }
    }

    private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITR2CoOwnerProp;
    }

    private void sprSTCG1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSTCG1;
    }

    private void sprSTCG2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSTCG2;
    }

    private void sprDeduct7_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprDeduct7;
    }

    private void sprDeduct8_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        string sName = "";
        if (sprDeduct8_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
        {
            sName = sprDeduct8_Sheet1.Cells[e.Row, 2].Text;
            sprDeduct8_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
            sprDeduct8_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
        }
    }

    private void sprDeduct8_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprDeduct8;
    }

    private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTenantDetails;
    }

    private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        checked
        {
            sprLTCG_Sheet1.Cells[27, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, 4].Value) * 0.2);
            sprLTCG_Sheet1.Cells[28, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value) * 0.1);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[27, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[27, 4].Value = 0;
            }
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[28, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[28, 4].Value = 0;
            }
            sprLTCG_Sheet1.Cells[29, 4].Value = Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Text) - Conversion.Val(sprLTCG_Sheet1.Cells[28, 4].Text);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[29, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[29, 4].Value = 0;
            }
            if (blnLoadFormITR == false)
            {
                CalculateTotalCG();
            }
        }
    }

    private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        switch (e.Row)
        {
            case 143:
                {
                    pnlLTCG7.Location = new Point(10, 350);
                    pnlLTCG7.Visible = true;
                    pnlLTCG7.BringToFront();
                    pnlLTCG7.Size = new System.Drawing.Size(1000, 200);
                    sprDeduct7.Size = new System.Drawing.Size(800, 150);
                    break;
                }

            case 156:
                {
                    pnlLTCG8.Location = new Point(10, 350);
                    pnlLTCG8.Visible = true;
                    pnlLTCG8.BringToFront();
                    pnlLTCG8.Size = new System.Drawing.Size(1000, 200);
                    break;
                }

            default:
                {
                    TabPage15.Controls.Add(grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;
                    ITRDetailsTag = Conversions.ToString((object)(sprLTCG_Sheet1.Cells[e.Row, 2].Tag));
                    ITRDetailsSheet();
                    break;
                }
        }
    }

    private void sprLTCG_MouseEnter(object sender, EventArgs e)
    {
        sprLTCG.Height = 700;
    }

    private void sprSTCG_MouseEnter(object sender, EventArgs e)
    {
        sprSTCG.Height = 700;
    }

    private void PicUploadReturn_Click(object sender, EventArgs e)
    {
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

    private void sprSchITR2FAA_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprSchITR2FAA);
    }

    private void sprSchITR2FAA_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprSchITR2FAA);
    }

    private void sprITR2SchFAB_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprITR2SchFAB);
    }

    private void sprITR2SchFAB_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprITR2SchFAB);
    }

    private void sprITR2SchFAC_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprITR2SchFAC);
    }

    private void sprITR2SchFAC_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprITR2SchFAC);
    }

    private void sprITR2SchFAD_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprITR2SchFAD);
    }

    private void sprITR2SchFAD_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprITR2SchFAD);
    }

    private void sprITR2SchFAF_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprITR2SchFAF);
    }

    private void sprITR2SchFAF_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprITR2SchFAF);
    }

    private void sprITR2SchFAG_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
        {
            {
                var withBlock = sprITR2SchFAG_Sheet1;
                string sName = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sName, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }
    }

    private void sprITR2SchFAG_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprITR2SchFAG);
    }

    private void sprITR2SchFAG_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprITR2SchFAG);
    }

    private void spr80GA_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
    {
        return;
    }

    private void sprSalary_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSalary;
    }

    private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprHouseProperty;
    }

    private void sprOSOther_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprOSOther;
    }
}
