' Keeps the 26AS grid totals current and prepares the reconciliation form on load. Any cell change
' re-sums columns 6, 7 and 8 of the current-data sheet into three total boxes and updates the
' record count. On load, the handler styles the buttons and tab panels and sets the title from the
' chosen assessment year and assessee. It then shows usage steps, looks up saved TDSDetails rows
' for that assessee and year, and offers to fill the grid through LoadData(False).
Imports BriteRex.API21.TAN.TDS21
Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

    Private Sub spr26ASCurrentData_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr26ASCurrentData.Change
        ' Clearing the boxes first makes Val return 0 for them, so each change re-sums from zero
        ' instead of adding to old totals.
        txtTDSPaidAmt1.Text = ""
        txtTotalTDSTCS1.Text = ""
        txtTDSClaimed1.Text = ""
        ' With an empty sheet the loop runs no times, so the three boxes stay blank rather than
        ' showing 0.
        For intRow As Int16 = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount - 1
            ' Val turns text or blank cells into 0, so rows holding 100 and 250.5 give "350.5".
            txtTDSPaidAmt1.Text = Val(txtTDSPaidAmt1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(intRow, 6).Value)
            txtTotalTDSTCS1.Text = Val(txtTotalTDSTCS1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(intRow, 7).Value)
            txtTDSClaimed1.Text = Val(txtTDSClaimed1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(intRow, 8).Value)
        Next

        lblcurrentData.Text = "Total No.of Records -" & spr26ASCurrentData_Sheet1.NonEmptyRowCount.ToString
    End Sub
    Private Sub frm26ASTDSReconcilation_Load(sender As Object, e As EventArgs)
        BriteRexMain.MouseLeaveEvent(btnclosereconcil)
        BriteRexMain.MouseLeaveEvent(btnload26AS)
        BriteRexMain.MouseLeaveEvent(btn26ASReconcile)
        BriteRexMain.MouseLeaveEvent(btnExportDeleteData)
        BriteRexMain.MouseLeaveEvent(btnExportMatch)
        BriteRexMain.MouseLeaveEvent(btnExportNewData)
        BriteRexMain.MouseLeaveEvent(btnExportReconcile)
        BriteRexMain.MouseLeaveEvent(btnAppendData)

        BriteRexMain.TextBackColor(Pnl26ASTaxDetails)
        BriteRexMain.TextBackColor(TabPage2)
        BriteRexMain.TextBackColor(TabPage5)
        BriteRexMain.TextBackColor(TabPage4)
        BriteRexMain.TextBackColor(TabPage3)

        Me.Text = "TaxPro IT - TDS / TCS Reconciliation - A.Y. " & frmAssesseeIndex.cboAY.Text & " - " & BriteRexMain.strAssesseeName &
            " (" & BriteRexMain.strAssesseeStatus & " )"

        BriteRexMain.ShowMessage("The purpose of 26AS reconciliation option is to rectify any mismatches, errors or wrong entries between the taxpayer's Saved 26AS Data and ITD portal's 26AS Data." & vbCrLf & vbCrLf &
                                 "# How to use 26AS Reconciliation?" & vbCrLf & vbCrLf &
                                 "1. Click on 'Load 26AS Data button' to import already saved 26AS Data." & vbCrLf & vbCrLf &
                                 "2. Import latest downloaded 26AS file from DIT portal." & vbCrLf & vbCrLf &
                                 "3. Click on '26AS Reconciliation button' to reconcile both data." & vbCrLf)

        ' Backslashes and single quotes in the year text are doubled so the value stays inside its
        ' SQL literal.
        BriteRexMain.StrSql = "select * from TDSDetails where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & frmAssesseeIndex.cboAY.Text.Replace("\", "\\").Replace("'", "''") & "'" &
         " order by DeductorTAN"
        Dim dt As DataTable = GetTable(BriteRexMain.StrSql)
        ' The fill prompt appears only when saved tax details already exist for this assessee and
        ' year.
        If dt.Rows.Count > 0 Then
            If BriteRexMain.ShowDialogMSG("Do you want to fill 26AS TDS/TCS Data from Tax Details?") = Windows.Forms.DialogResult.Yes Then
                LoadData(False)
            End If
        End If
    End Sub


End Class
