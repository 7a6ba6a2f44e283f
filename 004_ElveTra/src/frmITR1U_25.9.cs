/*
 * Part of the ITR-1U return form. It loads the 80GGC, 80DD and 80U deduction rows from the
 * database into their grid sheets and handles the toolbar picture buttons: fill from computation,
 * generate and validate JSON, import JSON and upload. It also handles tooltips, grid events that
 * keep totals and row counts current, and preview printing. TPITRMod1.strsql is reused as the
 * query text for every lookup. TPITRMod1.activeSpread, set when a grid is clicked, is what the
 * preview prints.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR1U_25 : global::System.Windows.Forms.Form
{
  /// <summary>
  /// Runs three queries keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY and copies each result
  /// row, column by column, into the same row index of the matching sheet. The class-level counter
  /// i is reset before each loop.
  /// </summary>
  public void FillDeduction80GGC_80DD_80U()
  {
   DataTable oDbRecordset = new DataTable();

   //===80GGC
   TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
   // The query above doubles single quotes in the AY text so it stays inside its SQL literal. A
   // fresh DataTable is taken from Connect.GetTable for each of the three sections.
   oDbRecordset = new DataTable();
   oDbRecordset = Connect.GetTable(TPITRMod1.strsql);
   int loopTo = oDbRecordset.Rows.Count - 1;
   i = 0;
   while (i <= loopTo)
   {
    // A row is added when i reaches the last row index, so the sheet always keeps one empty row
    // after the loaded data. For example, with RowCount 3, rows 0 and 1 are written as they are;
    // at i = 2 the count grows to 4 before row 2 is filled.
    if (i >= spr80GGC_Sheet1.RowCount - 1)
     spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
    spr80GGC_Sheet1.Cells[i, 0].Text = oDbRecordset.Rows[i]["ContributionDate"].ToString();
    spr80GGC_Sheet1.Cells[i, 1].Text = oDbRecordset.Rows[i]["CashContribution"].ToString();
    spr80GGC_Sheet1.Cells[i, 2].Text = oDbRecordset.Rows[i]["OthContribution"].ToString();
    spr80GGC_Sheet1.Cells[i, 3].Text = oDbRecordset.Rows[i]["Totalcontribution"].ToString();
    spr80GGC_Sheet1.Cells[i, 4].Text = oDbRecordset.Rows[i]["Eligiblecontribution"].ToString();
    spr80GGC_Sheet1.Cells[i, 5].Text = oDbRecordset.Rows[i]["TransactionRefr"].ToString();
    spr80GGC_Sheet1.Cells[i, 6].Text = oDbRecordset.Rows[i]["IFSCCode"].ToString();
    i++;
   }

   // Calls the sheet's change handler with null arguments so anything it derives from the 80GGC
   // sheet reflects the rows just loaded. In this method only the 80GGC section does this.
   spr80GGC_Change(null, null);

   //====80DD
   TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
   oDbRecordset = new DataTable();
   oDbRecordset = Connect.GetTable(TPITRMod1.strsql);
   int loopTo1 = oDbRecordset.Rows.Count - 1;
   i = 0;
   while (i <= loopTo1)
   {
    // Uses the same grow-by-one rule as the 80GGC loop. The 80DD sheet takes eight columns,
    // including the dependant's type, PAN and Aadhaar.
    if (i >= spr80DD_Sheet1.RowCount - 1)
     spr80DD_Sheet1.RowCount = spr80DD_Sheet1.RowCount + 1;
    spr80DD_Sheet1.Cells[i, 0].Text = oDbRecordset.Rows[i]["DisableNature"].ToString();
    spr80DD_Sheet1.Cells[i, 1].Text = oDbRecordset.Rows[i]["DeductionAmount"].ToString();
    spr80DD_Sheet1.Cells[i, 2].Text = oDbRecordset.Rows[i]["DependType"].ToString();
    spr80DD_Sheet1.Cells[i, 3].Text = oDbRecordset.Rows[i]["DependPAN"].ToString();
    spr80DD_Sheet1.Cells[i, 4].Text = oDbRecordset.Rows[i]["DependAadhaar"].ToString();
    spr80DD_Sheet1.Cells[i, 5].Text = oDbRecordset.Rows[i]["TypeOfDisability"].ToString();
    spr80DD_Sheet1.Cells[i, 6].Text = oDbRecordset.Rows[i]["frmAckNo"].ToString();
    spr80DD_Sheet1.Cells[i, 7].Text = oDbRecordset.Rows[i]["UDIDNo"].ToString();
    i++;
   }

   //========80U
   TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
   oDbRecordset = new DataTable();
   oDbRecordset = Connect.GetTable(TPITRMod1.strsql);
   int loopTo2 = oDbRecordset.Rows.Count - 1;
   i = 0;
   while (i <= loopTo2)
   {
    if (i >= spr80U_Sheet1.RowCount - 1)
     spr80U_Sheet1.RowCount = spr80U_Sheet1.RowCount + 1;
    // The 80U sheet has five columns; it has no dependant columns, so TypeOfDisability moves to
    // column 2.
    spr80U_Sheet1.Cells[i, 0].Text = oDbRecordset.Rows[i]["DisableNature"].ToString();
    spr80U_Sheet1.Cells[i, 1].Text = oDbRecordset.Rows[i]["DeductionAmount"].ToString();
    spr80U_Sheet1.Cells[i, 2].Text = oDbRecordset.Rows[i]["TypeOfDisability"].ToString();
    spr80U_Sheet1.Cells[i, 3].Text = oDbRecordset.Rows[i]["frmAckNo"].ToString();
    spr80U_Sheet1.Cells[i, 4].Text = oDbRecordset.Rows[i]["UDIDNo"].ToString();
    i++;
   }

  }

  /// <summary>
  /// Clears the form and locks both regime combos. It resets the due-date combo to its first entry,
  /// then refills everything through FillFromDataBase. The acknowledgement number is copied as it
  /// is, but the date only when it parses as a date.
  /// </summary>
  private void PicFillFrmComputation_Click(object sender, EventArgs e)
  {
   this.Cursor = Cursors.WaitCursor;
   ClearForm();
   cboNewTaxRegime.Enabled = false;
   cboNewregmOUT.Enabled = false;
   cboITRDueDate.SelectedIndex = 0;
   FillFromDataBase();
   txtAcknowNo.Text = strAckNo;
   if (Information.IsDate(strAckDate))
    txtRetDate.Text = strAckDate;
   this.Cursor = Cursors.Default;
   lblFillFrom.Text = "Filled From Computation";
   lblFillFrom.ForeColor = System.Drawing.Color.Blue;
   this.Cursor = Cursors.Default;
  }

  /// <summary>
  /// Generation runs in stages: the revision-count gate, the license check, choosing the file name,
  /// writing the JSON and running validation. After that it collects warnings that are shown
  /// together, so the file is already written when they appear.
  /// </summary>
  private void PicGenerateJson_Click(object sender, EventArgs e)
  {
   TPITRMod1.strsql = "Select Revision from DatabaseVersion";
   // The stored value is parsed with Val and rounded before the comparison. For example, 10.4
   // rounds to 10 and passes, while 10.6 rounds to 11 and stops generation with the message.
   if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10d)
   {
    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact "
        + "Northwind Tax Solutions - 0000-5550100 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
    return;
   }

   if (Connect.CheckFreeLicense(cboReturnCode.Text))
   {
    blnSaveReturn = false;
    SaveFileDialog CommonDialog1_Save = new SaveFileDialog();
    // The save dialog starts in the configured XMLFolder only when the option table has rows,
    // holds that key, and the folder exists on disk.
    if ((TPITRMod1.dtOption.Rows.Count > 0) && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
     CommonDialog1_Save.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
    CommonDialog1_Save.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
    CommonDialog1_Save.FilterIndex = 0;
    // The default name uses the first four characters of the AY. If strAY were "2025-26", an ERI
    // export would be PAN_ITR-1U_2025_N_0001. Return types 1, 2 and 3 insert R, C or T before the
    // year after a trimmed assessee name. Other types use the untrimmed name.
    if (chkERI.Checked)
    {
     CommonDialog1_Save.FileName = txtPAN.Text + "_ITR-1U_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
    }
    else if (cboReturnType.SelectedIndex == 1)
    {
     CommonDialog1_Save.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-1U_R" + Strings.Left((TPITRMod1.strAY), 4);
    }
    else if (cboReturnType.SelectedIndex == 2)
    {
     CommonDialog1_Save.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-1U_C" + Strings.Left((TPITRMod1.strAY), 4);
    }
    else if (cboReturnType.SelectedIndex == 3)
    {
     CommonDialog1_Save.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-1U_T" + Strings.Left((TPITRMod1.strAY), 4);
    }
    else
    {
     CommonDialog1_Save.FileName = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString() + "_" + txtPAN.Text + "_ITR-1U_" + Strings.Left((TPITRMod1.strAY), 4);
    }
    if (CommonDialog1_Save.ShowDialog() != DialogResult.Cancel)
    {
     TPITRMod1.strITRFile = CommonDialog1_Save.FileName;
     // Any existing file at the chosen path is deleted before GenerateJson writes to it.
     if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
      Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
     GenerateJson(TPITRMod1.strITRFile);
     CheckJsonFileForValidation(1);
     string strError = "";
     // Each check below only appends a line to strError. The first warns when total income passes
     // 5,000,000.
     if (Conversion.Val(txtTotalIncome.Text) > 5000000d)
      strError += "This ITR Applicable if Taxable Income upto Rs. 50 lakh." + (char)13 + "\n";
     // Non-short-circuit & evaluates every operand. The check applies only to an original return
     // with no acknowledgement number and two valid dates. It compares months only: 31 July
     // against 5 August gives "07" against "08" and warns, but the same month in different years
     // does not.
     if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & StringType.StrCmp(txtAcknowNo.Text.Trim(), "", false) == 0 & Information.IsDate(mskFormDate.Text))
     {
     if (StringType.StrCmp(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), false) != 0)
      strError = strError + "Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + (char)13 + "\n";
     }
     // The income above which a missing 234F fee is flagged depends on the regime: 300,000 under
     // the new regime, 250,000 otherwise. It applies to original returns whose code starts with
     // "12-".
     if (blnNewTaxRegime)
     {
      if (StringType.StrCmp(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 300000d & Conversion.Val(txtInterest234F.Text) == 0d)
      {
       strError += "Return Filed after due date and Fee u/s 234F is not paid." + (char)13 + "\n";
      }
     }
     else if (StringType.StrCmp(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtTotalIncome.Text) > 250000d & Conversion.Val(txtInterest234F.Text) == 0d)
     {
      strError += "Return Filed after due date and Fee u/s 234F is not paid." + (char)13 + "\n";
     }
     // Warns only when both Aadhaar boxes are empty; either one being filled is enough.
     if (StringType.StrCmp(txtAadharId.Text, "", false) == 0 & StringType.StrCmp(txtAadharNo.Text, "", false) == 0)
      strError = strError + "Part A Personal Information  --  Aadhaar No. not provided" + (char)13 + "\n";
     // For each non-empty bank row marked "Yes" in column 4, it looks up other assessees that hold
     // the same account number (column 2, trimmed and with quotes doubled). Any name returned is
     // reported.
     int loopTo = Conversions.ToShort(sprSchBA_Sheet1.NonEmptyRowCount - 1);
     for (short j = 0;
      j <= loopTo;
      j = Conversions.ToShort(unchecked((int)(j + 1L))))
     {
      if (StringType.StrCmp(sprSchBA_Sheet1.Cells[j, 4].Text, "Yes", false) == 0)
      {
       TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Replace(Strings.Trim(sprSchBA_Sheet1.Cells[j, 2].Text), "'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
       string strResult = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
       if (StringType.StrCmp(strResult, "", false) != 0)
        strError = strError + "Bank A/C entered for Refund Details is also assign to Assessee.'" + strResult + "'" + (char)13 + "\n";
      }
     }

     // Sums column 2 of the salary TDS sheet, rounding after each addition. It warns when the
     // three salary boxes added together come to less than that sum.
     if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
     {
      long lngTotalTDS16 = 0L;
      int loopTo1 = Conversions.ToShort(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
      for (short j = 0;
       j <= loopTo1;
       j = Conversions.ToShort(unchecked((int)(j + 1L))))
       lngTotalTDS16 = checked((long)Math.Round(lngTotalTDS16 + Conversion.Val(sprTDS16AB_Sheet1.Cells[j, 2].Value)));
      if (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) < (double)lngTotalTDS16)
      {
       strError = strError + "Total Salary in Salary head Rs. " + (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)) + " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." + lngTotalTDS16;
      }
     }
     // A return code starting with "12" combined with "No" in the new-regime combo produces a
     // warning.
     if (cboReturnCode.Text.StartsWith("12") & StringType.StrCmp(cboNewTaxRegime.Text, "No", false) == 0)
     {
      strError += "#.Old Tax Regime not applicable if Return filing after due date.";
     }

     // All collected warnings appear in a single message box, and only when at least one check
     // added text.
     if (StringType.StrCmp(strError, "", false) != 0)
      MessageBox.Show(strError, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
     this.Cursor = Cursors.Default;
    }
   }
  }

  /// <summary>
  /// Runs the same validation that generation runs afterwards, passing 0 instead of 1.
  /// </summary>
  private void PicValidateData_Click(object sender, EventArgs e) => CheckJsonFileForValidation(0);

  /// <summary>
  /// Cancelling the dialog returns before ClearForm, so the form is left untouched. Any exception
  /// is logged through ClsError under a fixed method label and reported, and the VB project error
  /// state is set and then cleared around it.
  /// </summary>
  private void PicImportJson_Click(object sender, EventArgs e)
  {
   try
   {
    OpenFileDialog CommonDialog1_Open = new OpenFileDialog();
    CommonDialog1_Open.DefaultExt = ".json";
    CommonDialog1_Open.Filter = "Json File (*.json)|*.json";
    if (CommonDialog1_Open.ShowDialog() == DialogResult.Cancel)
    {
     return;
    }

    ClearForm();
    ImportJSon(CommonDialog1_Open.FileName);
    lblFillFrom.Text = "Form Json File";
    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
    btnSaveToComputation.Visible = true;

   }
   catch (Exception exc)
   {
    global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exc);
    Exception ex = exc;
    string strMethod = "frmITR1 - PicImportJson_Click()";
    ClsError.LogError(ref strMethod);
    ClsError.ReportErrors();
    global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
   }
  }

  /// <summary>
  /// Each tooltip shows the button's keyboard shortcut in brackets.
  /// </summary>
  private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");

  private void PicGenerateJson_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");

  private void PicImportJson_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");

  private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");

  private void PicPreview_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicPreview, "Preview [F8]");

  private void PicPrint_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicPrint, "Print [F9]");

  /// <summary>
  /// The save tooltip includes the ITR folder under TPITRMod1.DBPath.
  /// </summary>
  private void PicSave_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");

  private void PicUploadReturn_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");

  private void PicValidateData_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");

  private void picValidateJson_MouseEnter(object sender, EventArgs e) => ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");

  /// <summary>
  /// Clicking a validation row jumps to the offending field. The column 0 tag selects a tab, and
  /// the column 1 tag names the control to focus, searched through all nested controls.
  /// </summary>
  private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
  {
   if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
   {
    object[] arrParam;
    // SelectTab is called late-bound with the column 0 tag as its only argument, so the tag can
    // hold any value that method accepts.
    ITRTab.GetType().InvokeMember("SelectTab", BindingFlags.InvokeMethod, null, ITRTab, arrParam = new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null);
    {
     var withBlock = sprValidation_Sheet1.Cells[e.Row, 0];
     // Whatever is left in the argument array after the call is written back into the column 0
     // tag.
     withBlock.Tag = RuntimeHelpers.GetObjectValue(arrParam[0]);
    }

    new Control();
    this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault().Focus();
   }
  }

  /// <summary>
  /// Each forward advance appends one row, so keyboard entry in the bank sheet can keep moving into
  /// new rows.
  /// </summary>
  private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
  {
   if (e.AdvanceNext)
   {
    {
     var withBlock = sprSchBA_Sheet1;
     withBlock.RowCount = withBlock.RowCount + 1;
    }
   }
  }

  /// <summary>
  /// The checkbox chooses between the in-application upload form and the TPITRMod1.DITLogin
  /// routine.
  /// </summary>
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

  /// <summary>
  /// Recomputes the four 80G totals from scratch by resetting each box to 0 and then adding columns
  /// 7 to 10 of every non-empty row. For example, cash values of 100 and 50 give 150 in
  /// txtCashDonationA.
  /// </summary>
  private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
  {
   txtAmtDonationA.Text = Conversions.ToString(0);
   txtELgAmtDonationA.Text = Conversions.ToString(0);
   txtCashDonationA.Text = Conversions.ToString(0);
   txtOthDonationA.Text = Conversions.ToString(0);
   int loopTo = Conversions.ToShort(spr80GA_Sheet1.NonEmptyRowCount - 1);
   for (short i = 0;
    i <= loopTo;
    i = Conversions.ToShort(unchecked((int)(i + 1L))))
   {
    txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
    txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
    txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
    txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 10].Value));
   }
  }

  /// <summary>
  /// Keeps column 9 equal to cash (column 7) plus other (column 8) for the edited row, such as 100
  /// + 250 = 350. Column 9 is what the totals handler adds into txtAmtDonationA.
  /// </summary>
  private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) => spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value);

  /// <summary>
  /// Records this grid as the one the preview menu will print.
  /// </summary>
  private void spr80GA_MouseDown(object sender, MouseEventArgs e) => TPITRMod1.activeSpread = spr80GA;

  /// <summary>
  /// Prints whichever grid was last clicked, adding a heading and, for most grids, a footer line
  /// carrying the matching total.
  /// </summary>
  private void mnuPreview_Click(object sender, EventArgs e)
{
    string strPrintDetail = null;
    if (TPITRMod1.activeSpread == null)
    {
        MessageBox.Show("Click on sheet after that Click here.");
        return;
    }

    // The heading adds the active control's Tag after the assessee name, AY and return type, using
    // the same "/n" markers the print routine receives.
    string strHeading = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", this.ActiveControl.Tag), "/n"));

    var argControl = TPITRMod1.activeSpread;
    var withBlock = argControl;
    switch (withBlock.Name)
    {
        case "sprTDS16AB":
            {
                strPrintDetail = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                break;
            }

        case "sprTxPayment":
            {
                strPrintDetail = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                break;
            }

        case "sprTDS16A":
            {
                strPrintDetail = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                break;
            }

        case "spr80GA":
            {
                strPrintDetail = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                break;
            }

        // The 80GB, 80GC and 80GD grids print only when their eligible total is above zero.
        case "spr80GB":
            {
                if (Conversion.Val(txtELgAmtDonationB.Text) > 0)
                {
                    strPrintDetail = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                }

                break;
            }

        case "spr80GC":
            {
                if (Conversion.Val(txtELgAmtDonationC.Text) > 0)
                {
                    strPrintDetail = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                }

                break;
            }

        case "spr80GD":
            {
                if (Conversion.Val(txtELgAmtDonationD.Text) > 0)
                {
                    strPrintDetail = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                }

                break;
            }

        // The bank grid prints only when it has non-empty rows, and it has no footer. A grid name
        // not listed here prints nothing.
        case "sprSchBA":
            {
                if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strPrintDetail);
                break;
            }
    }
}

}
