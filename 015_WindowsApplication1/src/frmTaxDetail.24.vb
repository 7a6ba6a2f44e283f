' Backs the tax detail screen's event handlers: licence-gated launching of the portal login, a
' statement preview, the updated-return form and reference documents; importing challan payments
' into the self-assessment grid and the advance-tax table; and recalculating interest when inputs
' change. Edit handlers set the shared flag blnTaxDetailsItemChanged, and the updated-return and
' sharing handlers call SaveData before they work on stored data. Clicking a grid records it in
' activeSpread, which the print menu later uses. The many hover/leave pairs all forward the
' control to the shared MouseHoverEvent and MouseLeaveEvent routines.
Imports Microsoft
Imports System.IO
Imports System.Data
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports ElvaTec
Imports System.Math
Imports DocumentManager.DocManagerClass
Imports System.IO.Compression
Imports System.Web

Imports WAProAPI.com.wapro.api
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports RestSharp
Imports RestSharp.Authenticators
Imports ITR5
Imports ITR4


Partial Public Class frmTaxDetail
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Each button's hover and leave events are paired with the two shared routines; a new button
  ''' needs both handlers added in the same way to behave like the others.
  ''' </summary>
  Private Sub btn234B_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234B.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btn234B_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234B.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub grb234A_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grb234A.Enter

  End Sub

  Private Sub picLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogin.Click
    Dim Mylink As New QuickLinkUtility
    ' Paid licences and the active demo go straight to the login quick link with the assessee's
    ' PAN and stored e-filing password from frmAssesseeIndex; every other licence type drops to
    ' the free-version check below.
    If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
      Mylink.Quicklinks("login", "Chrome", frmAssesseeIndex.txtPAN.Text, frmAssesseeIndex.txtEfiligpwd.Text)
    Else
      ' The free version gets the feature only while FreeUserNoOfDaysAsOnCurrentDate is 15 or
      ' less, so day 15 still works and day 16 gets the refusal message. A licence type that is
      ' neither paid, demo nor free also lands in the refusal branch.
      If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
        ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
        Mylink.Quicklinks("login", "Chrome", frmAssesseeIndex.txtPAN.Text, frmAssesseeIndex.txtEfiligpwd.Text)
      Else
        ShowMessage("This Feature is available only in TaxPro IT Platinum Version. Please check your license(Press F12) or call 0000-5550000")
      End If
    End If
  End Sub
  Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
    ' Prints whichever grid was last clicked, because grid MouseDown handlers such as
    ' sprAdvanceTax_MouseDown store it in activeSpread.
    PrintSpr(activeSpread, "", "TaxPro IT")
  End Sub

  Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
    ' Must run before the print menu is used; without it the print would go to whatever grid was
    ' recorded last.
    activeSpread = sprAdvanceTax
  End Sub

  Private Sub chk234I_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk234I.CheckedChanged
    ' Marks the screen as changed, so btnITRU_Click saves before opening the updated-return form.
    blnTaxDetailsItemChanged = True
    ' The user amount box is editable only while the checkbox is ticked; the total is recalculated
    ' either way so that ticking or unticking changes the result at once.
    If chk234I.Checked = True Then
      txt234IUser.Enabled = True
    Else
      txt234IUser.Enabled = False
    End If
    CalculateTotalInterest()
  End Sub

  Private Sub txt234IUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt234IUser.TextChanged
    ' Both the user-entered and the computed values feed the total, so any edit to either one
    ' recalculates it immediately.
    CalculateTotalInterest()
  End Sub

  Private Sub txt234I_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt234I.TextChanged
    CalculateTotalInterest()
  End Sub

  Private Sub ChkBasicLimit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBasicLimit.CheckedChanged
    ' Skipped while the form is loading so that setting the checkbox during load does not start a
    ' full recalculation on half-filled controls.
    If blnFormLoad = False Then
      ' The tax details are rebuilt first, then 234C and the advance-tax sheet total, then 234B,
      ' 234A and 234F; keep this sequence when adding steps, as the later interest calls run after
      ' the sheet total is refreshed.
      ReCalculateTaxDetails()
      CalculateInterest234C()
      CalculateAdvTaxSheetTotal()
      CalculateInterest234B()
      CalculateInterest234A()
      CalculateInterest234F()
    End If
  End Sub

  Private Sub PicPYTaxDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPYTaxDetail.Click
    ' Show followed by BringToFront reuses the form's default instance, so a second click brings
    ' the already open window to the front instead of leaving it hidden.
    frmPreviousYearData.Show()
    frmPreviousYearData.BringToFront()
  End Sub

  Private Sub btn234C_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234C.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btn234C_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234C.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnA.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnA.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnAdvanceTax_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnAdvanceTax_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnAgriculture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgriculture.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnAgriculture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgriculture.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnAOPBOI_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPBOI.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnAOPBOI_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPBOI.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnB_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnB.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnB.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnBusiness_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnBusiness_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnChallan280_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChallan280.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub lnkTaxrate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTaxrate.LinkClicked
    Dim ITRPdf As String
    ' The PDF is expected under the Report folder next to the executable; Process.Start opens it
    ' in the default viewer and throws if the file is missing.
    ITRPdf = Application.StartupPath & "\Report\ITR5TAXRate.pdf"
    System.Diagnostics.Process.Start(ITRPdf)
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    clsSTIncWord.PreveiwStatementOfIncomeWord()
  End Sub

  Private Sub picSurcharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSurcharge.Click
    ' Opens the surcharge FAQ page in the default browser.
    System.Diagnostics.Process.Start("https://incometaxindia.gov.in/pages/faqs.aspx?k=FAQs+on+Computation+of+Tax&c=6")
  End Sub

  Private Sub lblvalidationerror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvalidationerror.Click
    frmErrorValidationMsg.Show()
    frmErrorValidationMsg.BringToFront()
  End Sub

  Private Sub btnChallan280_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChallan280.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnChallan281_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChallan281.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnChallan281_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChallan281.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub sprLTCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change

  End Sub

  Private Sub btnBeforeSAFillFromChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBeforeSAFillFromChallan.Click
    ' Clearing to zero rows and then setting two leaves exactly two blank rows before the import,
    ' whatever was shown before.
    sprTaxPaidBeforeSA_Sheet1.RowCount = 0
    sprTaxPaidBeforeSA_Sheet1.RowCount = 2
    ' Resets the paid total before the loop so that an empty result leaves it at 0.
    txtTaxPaidBeforeSA.Text = 0
    ' Reads only this assessee's challans for the current AY with ChallanNo '280' and
    ' TypeOfPayment '300'; the AY has quotes doubled so that it stays inside the SQL literal.
    StrSql = "select DateOfPayment,Total,BankName,BSRCode,ChallanSrNo from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' and ChallanNo='280'and TypeOfPayment='300'" '''Added on 16jan2024

    Dim dt As DataTable = Connect.GetTable(StrSql)

    ' The row counter is an Int16, so the loop covers at most 32767 result rows.
    For row As Int16 = 0 To dt.Rows.Count - 1

      ' Grows the grid whenever the row being written is the last one, so one blank row always
      ' stays below the data. Example: with 2 rows, row 0 fits, row 1 hits 1 >= 1 and the grid
      ' grows to 3.
      If row >= sprTaxPaidBeforeSA_Sheet1.RowCount - 1 Then
        sprTaxPaidBeforeSA_Sheet1.RowCount += 1
      End If

      sprTaxPaidBeforeSA_Sheet1.Cells(row, 0).Text = dt.Rows(row).Item("BankName").ToString
      sprTaxPaidBeforeSA_Sheet1.Cells(row, 1).Text = dt.Rows(row).Item("BSRCode").ToString
      ' A payment date that does not parse as a date leaves the date cell blank instead of writing
      ' the raw text.
      If IsDate(dt.Rows(row).Item("DateOfPayment").ToString) Then
        sprTaxPaidBeforeSA_Sheet1.Cells(row, 2).Text = dt.Rows(row).Item("DateOfPayment").ToString
      End If
      sprTaxPaidBeforeSA_Sheet1.Cells(row, 3).Text = dt.Rows(row).Item("ChallanSrNo").ToString
      ' Val turns the amount text into a number, so an empty or non-numeric total becomes 0.
      sprTaxPaidBeforeSA_Sheet1.Cells(row, 4).Text = Val(dt.Rows(row).Item("Total").ToString)
      txtTaxPaidBeforeSA.Text = Val(txtSAPaid.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(row, 4).Value)
    Next
    dt.Dispose()
    ' Flags the imported rows as unsaved so the next save path picks them up.
    blnTaxDetailsItemChanged = True 'Added on 27112023
  End Sub

  Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
    System.Diagnostics.Process.Start("https://eportal.incometax.gov.in/iec/foservices/#/TaxCalc/calculator") 'Modified on 12feb2024
  End Sub

  'Added on 15jan2025
  Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
    ' AY strings have the fixed form yyyy-yy, so a plain string comparison orders them by year.
    ' For example, "2025-26" is less than "2026-27" and takes the else branch.
    If strAY >= "2026-27" Then
      System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Documents/Budget/budget-2025/faqs-budget-2025.pdf")
    Else
      System.Diagnostics.Process.Start("https://products.vendor-docs.example/temp/Marginal%20relief%20us%2087A%20for%20new%20tax%20regime%20us15bac(1a).pdf%22")
    End If
  End Sub

  Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
    System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/6-interest%20payable%20by%20the%20taxpayer.pdf")
  End Sub

  ''Added on 11dec2024
  Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
    System.Diagnostics.Process.Start("https://incometaxindia.gov.in/_layouts/15/dit/Pages/viewer.aspx?grp=Act&cname=CMSID&cval=102520000000140127&searchFilter=[{%22CrawledPropertyKey%22:1,%22Value%22:%22Act%22,%22SearchOperand%22:2},{%22CrawledPropertyKey%22:0,%22Value%22:%22Income-tax%20Act,%201961%22,%22SearchOperand%22:2},{%22CrawledPropertyKey%22:29,%22Value%22:%222024%22,%22SearchOperand%22:2}]&k=&IsDlg=0")
  End Sub

  Private Sub btnAdvTaxfromChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvTaxfromChallan.Click
    ' Same source table as the self-assessment import, but with TypeOfPayment '100', and it also
    ' reads InstallmentNo so each payment can be placed in its instalment row.
    StrSql = "select DateOfPayment,Total,BankName,BSRCode,ChallanSrNo,InstallmentNo from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' and ChallanNo='280'and TypeOfPayment='100'" '''Added on 16jan2024
    Dim dt As DataTable
    dt = Connect.GetTable(StrSql)
    ' Existing advance-tax rows are deleted and replaced only when at least one matching challan
    ' is found; with no challans the stored rows stay and are just reloaded into the grid below.
    If dt.Rows.Count > 0 Then
      StrSql = "Delete from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
      Connect.RunSql(StrSql)
      ' Run right after the delete, so it returns an empty table with the AdvTaxDetails columns,
      ' used as the template for the new rows.
      StrSql = "Select * from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
      Dim dsAdvTAX As DataTable = Connect.GetTable(StrSql)
      Dim dRow As DataRow
      ' Each challan becomes one AdvTaxDetails row, copied as text: BankName goes to
      ' BankBranchName, DateOfPayment to ChallanDate, ChallanSrNo to ChallanNo and Total to
      ' ChallanAmount.
      For row As Int16 = 0 To dt.Rows.Count - 1
        dRow = dsAdvTAX.NewRow
        dRow("AY") = strAY
        dRow("AssesseeNo") = intAssesseeNo
        dRow("InstallmentNo") = dt.Rows(row).Item("InstallmentNo").ToString
        dRow("BankBranchName") = dt.Rows(row).Item("BankName").ToString
        dRow("ChallanDate") = dt.Rows(row).Item("DateOfPayment").ToString
        dRow("BSRCode") = dt.Rows(row).Item("BSRCode").ToString
        dRow("ChallanNo") = dt.Rows(row).Item("ChallanSrNo").ToString
        dRow("ChallanAmount") = dt.Rows(row).Item("Total").ToString
        dsAdvTAX.Rows.Add(dRow)
      Next
      dt.Dispose()  'Added on 27112023
      ' The filled table is written back together with the select text that produced its schema.
      Connect.UpdateDataSet(StrSql, dsAdvTAX)
    End If
    Dim intCnt As Integer = 1
    ' Companies, and any AY from "2017-18" on, fill from grid row 0; other cases start at row 1
    ' and leave the first instalment row as it is.
    If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
      intCnt = 0
    End If

    ' Reloads the stored rows, not the challan result, so the grid reflects what is saved even
    ' when the import above wrote nothing.
    StrSql = "Select ChallanAmount,InstallmentNo From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
    dt = New DataTable
    dt = Connect.GetTable(StrSql)
    For row As Int32 = intCnt To sprAdvanceTax_Sheet1.Rows.Count - 1
      ' Grid row r shows the sum of ChallanAmount for InstallmentNo r+1. Example: two instalment-2
      ' rows of 5000 and 2500 put 7500 in row 1. When no row matches, Compute returns DBNull,
      ' which becomes an empty string and then 0 through Val.
      sprAdvanceTax_Sheet1.Cells(row, 3).Value = Val(dt.Compute("sum(ChallanAmount)", "InstallmentNo=" & (row + 1).ToString & "").ToString)
    Next
    ' The sheet total is refreshed before 234C is recalculated, so the interest is worked out from
    ' the newly filled amounts.
    CalculateAdvTaxSheetTotal()
    CalculateInterest234C() 'Added on 15jan2025
  End Sub

  Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
    System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Pages/tools/115bac-tax-calculator-finance-act-2023.aspx")
  End Sub

  Private Sub picNewRegime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNewRegime.Click
    ' The regime comparison opens only while the assessee is not under the new regime; otherwise
    ' the click does nothing.
    If blnNewTaxRegime = False Then
      frmOldNewTaxRegime.Show()
      frmOldNewTaxRegime.BringToFront()
    End If
  End Sub

  ''Added on 11dec2024
  Private Sub btnITRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITRU.Click
    ' From AY "2026-27" on, the form is blocked with a warning before any licence check or save.
    If strAY >= "2026-27" Then
      ShowWarningMessage("ITR-U has not been notified by DIT.")
      Exit Sub
    End If

    ' Demo and free licences are refused here, before any data is saved.
    If LicenseType = License_Type.DEMO_ACTIVE Or LicenseType = License_Type.LIC_FREE_VERSION Then
      ShowMessage("ITR-U is available only in the license version. For purchase license version, contact Demo Vendor Ltd. at 0000-5550000.")
      Exit Sub
    End If

    ' Unsaved edits are saved first so the updated-return form reads current figures; clearing the
    ' flag afterwards prevents a second save on the next click.
    If blnTaxDetailsItemChanged Then
      SaveData()
      blnTaxDetailsItemChanged = False
    End If
    ' Payable tax of zero or less, which includes a refund, only asks for confirmation and does
    ' not block; answering No stops here. Both branches show the same eligibility notice and then
    ' open the same form.
    If Val(txtTaxOrRefund.Text) <= 0 Then
      If ShowDialogMSG("Dear user, Tax Payable should be more than '0' to file Updated return ITR-U. " & vbCrLf & vbCrLf & " Are you sure want to open ITR U ?") = Windows.Forms.DialogResult.No Then
        Exit Sub
      End If
      ShowMessage("Before proceeding to file the updated return, please ensure that you fulfil all the conditions as specified u/s 139(8A) of the Income-tax Act, 1961 read with rule 12AC of the Income-tax rules, 1962 for being eligible to file a valid updated return. For illustration, some of the conditions as specified in section 139(8A) of the Income-tax Act, 1961 are as under:" & vbCrLf & vbCrLf & _
                  "* Updated return should not be a return of loss." & vbCrLf & vbCrLf & _
                  "* Updated return should not have the effect of decreasing the total tax liability as determined on the basis of earlier filed valid return." & vbCrLf & vbCrLf & _
                  "* Updated return should not result in refund or increases the refund due on the basis of earlier filed valid return." & vbCrLf & vbCrLf & _
                  "* Search should not have been initiated under section 132." & vbCrLf & vbCrLf & _
                  "* Books of account or other documents or any assets should not have been requisitioned under section 132A." & vbCrLf & vbCrLf & _
                  "* Survey should not have been conducted under section 133A or." & vbCrLf & vbCrLf & _
                  "* An updated return should not already be furnished for the relevant AY" & vbCrLf & vbCrLf & _
                  "* Any proceeding of assessment, reassessment, re-computation or revision should not be pending or completed for that relevant AY." & vbCrLf & vbCrLf & _
                  "For further details and other eligibility conditions, please refer to the relevant provisions of the Income tax law before proceeding further.") 'Added on 23Oct2025
      ' Opened only after the notice is acknowledged, so the user always sees the conditions
      ' before the form.
      frmITR_U.Show()
      frmITR_U.BringToFront()
    Else
      ShowMessage("Before proceeding to file the updated return, please ensure that you fulfil all the conditions as specified u/s 139(8A) of the Income-tax Act, 1961 read with rule 12AC of the Income-tax rules, 1962 for being eligible to file a valid updated return. For illustration, some of the conditions as specified in section 139(8A) of the Income-tax Act, 1961 are as under:" & vbCrLf & vbCrLf & _
                  "* Updated return should not be a return of loss." & vbCrLf & vbCrLf & _
                  "* Updated return should not have the effect of decreasing the total tax liability as determined on the basis of earlier filed valid return." & vbCrLf & vbCrLf & _
                  "* Updated return should not result in refund or increases the refund due on the basis of earlier filed valid return." & vbCrLf & vbCrLf & _
                  "* Search should not have been initiated under section 132." & vbCrLf & vbCrLf & _
                  "* Books of account or other documents or any assets should not have been requisitioned under section 132A." & vbCrLf & vbCrLf & _
                  "* Survey should not have been conducted under section 133A or." & vbCrLf & vbCrLf & _
                  "* An updated return should not already be furnished for the relevant AY" & vbCrLf & vbCrLf & _
                  "* Any proceeding of assessment, reassessment, re-computation or revision should not be pending or completed for that relevant AY." & vbCrLf & vbCrLf & _
                  "For further details and other eligibility conditions, please refer to the relevant provisions of the Income tax law before proceeding further.") 'Added on 23Oct2025
      frmITR_U.Show()
      frmITR_U.BringToFront()
    End If
  End Sub

  ''' <summary>
  ''' Same hover/leave forwarding as the other buttons on this screen.
  ''' </summary>
  Private Sub btnDeduction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnDeduction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnE_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnForm10E_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForm10E.MouseHover
    MouseHoverEvent(sender)
  End Sub

  ''Added on 05feb2025
  Private Sub picWapro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWapro.Click
    ' The message text and the cleared mobile list are global values that the sharing helper reads
    ' later.
    strWhatsAppMsg = "Computation of Income of " & strAssesseeName & " for A.Y." & strAY.ToString
    strSMSMobileNumbers = ""
    ' Both flags are set before the statement is built so that STIncome produces a file instead of
    ' only a screen preview; SaveData comes before it so the statement uses the current entries.
    clsSTIncome.blnExport = True
    clsSTIncome.blnemail = True
    SaveData()
    clsSTIncome.STIncome()

    Dim strfile As String
    ' The expected file name is AssesseeName_PAN-yyyy.pdf, with yyyy taken from the first four
    ' characters of the AY. For example, AY "2025-26" gives "-2025.pdf". It needs dtAssessee to
    ' hold at least one row.
    strfile = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "_" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf"
    ' The file is attached and the messaging helper is opened only when the statement was actually
    ' written; otherwise the full path is shown in the error.
    If System.IO.File.Exists(strfile) = True Then
      frmWhatsApp.strAttach = strfile
      Dim objclsWhatsApp As New clsWhatsApp
      objclsWhatsApp.OpenWhatsapp()
    Else
      ShowErrorMessage("File not exist in " & strfile)
      Exit Sub
    End If
  End Sub

  Private Sub btnForm10E_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForm10E.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnForm16_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForm16.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnForm16_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForm16.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnInterest_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInterest.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnInterest_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInterest.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  ''' <summary>
  ''' The single-letter buttons follow the same forwarding pair as the named ones.
  ''' </summary>
  Private Sub btnL_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnL.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnL_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnL.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnLTCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLTCG.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnLTCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLTCG.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnM.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnM.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnMAT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnMAT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnP.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnP.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPt1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt1.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt1.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPt2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt2.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt2.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPt3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt3.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt3.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPt4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt4.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt4.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  Private Sub btnPt5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt5.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt5.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

  ''' <summary>
  ''' The numbered part buttons, from btnPt1 to this last one, each use the same forwarding pair.
  ''' </summary>
  Private Sub btnPt6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt6.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnPt6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPt6.MouseLeave
    MouseLeaveEvent(sender)
  End Sub

End Class
