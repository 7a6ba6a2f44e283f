' Handles events on the return form for a single assessee and assessment year, both held in the
' shared intAssesseeNo and strAY values. Grid sheets add a row when the user advances past the
' end, and FillScheduleTDS loads challan and TDS/TCS records from the database into the payment
' sheets. Toolbar pictures fill the form from computation or XML, generate and check the XML, and
' print or preview the return and acknowledgement. Each action compares strAY as text against year
' strings to pick the yearly form version. All queries go through the shared strsql string and the
' Connect helper, and most handlers send errors to ClsError before leaving.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports System.Data
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports WordApp = Microsoft
Imports System.Runtime.InteropServices

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Dim dtTaxDetails As New DataTable
    Dim dtAssesseeInfo As New DataTable
    Dim dtOption As New DataTable
    Dim intM As Integer = 0
    Dim ITRDoc As New Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' Writes a message into column 0 of the validation sheet at the row the caller gives. A row is
    ''' added only when the sheet already holds 50 or more rows, so below that the caller must pass
    ''' a row index that already exists.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells.Item(IntRowNum, 0).Text = strText
    End Sub

    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' Runs only for rows whose column 1 Tag is set. Column 0's Tag holds the tab to select,
        ' and column 1's Tag holds a control name.
        If sprValidation_Sheet1.Cells.Item(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells.Item(e.Row, 0).Tag)
            Dim ctrl As New Control
            ctrl.Name = sprValidation_Sheet1.Cells.Item(e.Row, 1).Tag
            ctrl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When the shared software value is anything other than "IT", the form opens as an MDI child
    ''' of frmMain; otherwise it opens as its own top-level window.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If software <> "IT" Then
            Me.MdiParent = frmMain
        End If
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, a blank row is inserted at NonEmptyRowCount, just
    ''' after the last row that holds data. Rows of data already in the sheet are not moved.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchIFPartenerDetail.Advance
        If e.AdvanceNext = True Then
            sprSchIFPartenerDetail_Sheet1.AddRows(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchdTR_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprCGDeduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext = True Then
            sprCGDeduct_Sheet1.AddRows(sprCGDeduct_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDetailsofInvfrmPartener_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsofInvfrmPartener.Advance
        If e.AdvanceNext = True Then
            sprDetailsofInvfrmPartener_Sheet1.AddRows(sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprSchITR2FAA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the sheets above, this one adds a row at the end by raising RowCount rather than
    ''' inserting after the last used row.
    ''' </summary>
    Private Sub sprOSOther_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext = True Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the seller TDS total from scratch on every change, so edited or cleared cells
    ''' never leave a stale sum. For example, column 6 values of 1000 and 250 give 1250.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        Dim i As Integer
        ' The total restarts at 0, and each pass reads the text back through Val before adding the
        ' next cell.
        txtSellerTDS.Text = 0
        For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 6).Value
        Next i
    End Sub

    ''' <summary>
    ''' The -1 guard skips the event that fires when the selection is cleared. Only "Revised"
    ''' changes anything: it sets the return code and copies the earlier acknowledgement number and
    ''' date from the shared strAckNo and strAckDate.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnType.SelectedIndexChanged
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        Select Case cboReturnType.Text
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the advance/self-assessment tax sheet and the four TDS/TCS sheets from the database
    ''' for the current assessee and year. It then raises each sheet's Change handler so the totals
    ''' shown on the form match the rows just written.
    ''' </summary>
    Private Sub FillScheduleTDS()
        On Error GoTo L1
        Dim intT, intC, inti, intTCS As Integer
        Dim dt1 As New DataTable
        'Advance Tax and SA Tax
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = Connect.GetTable(strsql)
        ' k is shared by all three queries below, so rows from each table are appended after the
        ' previous table's rows instead of overwriting them.
        Dim k As Integer = 0
        For i As Integer = 0 To dt1.Rows.Count - 1
            ' Adds a row only when the write position has reached the end of the sheet, so
            ' existing blank rows are reused first.
            If k >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1
            ' Challans with a zero or negative amount are not written and do not advance k.
            If Val(dt1.Rows(i).Item("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(k, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(k, 1).Text = dt1.Rows(i).Item("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(k, 2).Text = dt1.Rows(i).Item("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(k, 3).Text = dt1.Rows(i).Item("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(k, 4).Value = Val(dt1.Rows(i).Item("ChallanAmount").ToString)
                k += 1
            End If
        Next
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = Connect.GetTable(strsql)
        For i As Integer = 0 To dt1.Rows.Count - 1
            If k >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(k, 1).Text = dt1.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(k, 2).Text = dt1.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(k, 3).Text = dt1.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(k, 4).Value = Val(dt1.Rows(i).Item("Amount").ToString)
            k += 1
        Next
        Dim dt2 As New DataTable
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt2 = Connect.GetTable(strsql)
        For i As Integer = 0 To dt2.Rows.Count - 1
            If k >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(k, 1).Text = dt2.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(k, 2).Text = dt2.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(k, 3).Text = dt2.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(k, 4).Value = Val(dt2.Rows(i).Item("Amount").ToString)
            k += 1
        Next
        ' Raised with a synthetic event so the sheet's totals logic runs after the rows are
        ' written, without any user edit.
        sprAdvanceTax_Change(New Object(), New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))
        'End Of Advance Tax And SA Tax

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            intC = 0
            intT = 0
            inti = 0
            For i As Integer = 0 To dt1.Rows.Count - 1

                ' All four sheets are checked on each record, so any sheet whose counter has
                ' reached its row count gains a row, even if this record goes elsewhere.
                If inti >= sprTDS16_Sheet1.RowCount Then sprTDS16_Sheet1.RowCount += 1
                If intC >= sprTDS26QB_Sheet1.RowCount Then sprTDS26QB_Sheet1.RowCount += 1
                If intT >= sprTDS16A_Sheet1.RowCount Then sprTDS16A_Sheet1.RowCount += 1
                If intTCS >= sprTCS_Sheet1.RowCount Then sprTCS_Sheet1.RowCount += 1

                ' Description is tested before the TDSTCS column. A salary or 194IA record
                ' therefore lands in its own sheet even if flagged TCS, and anything left
                ' unmatched falls to the 16A sheet.
                If dt1.Rows(i).Item("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(inti, 0).Text = dt1.Rows(i).Item("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(inti, 1).Text = dt1.Rows(i).Item("DeductorName").ToString
                    sprTDS16_Sheet1.Cells(inti, 2).Value = Val(dt1.Rows(i).Item("AmountPaid").ToString)
                    sprTDS16_Sheet1.Cells(inti, 3).Value = Val(dt1.Rows(i).Item("AmountClaimed").ToString)
                    inti += 1
                ElseIf dt1.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(intC, 0).Text = dt1.Rows(i).Item("DeductorTAN").ToString
                    sprTDS26QB_Sheet1.Cells(intC, 1).Text = dt1.Rows(i).Item("DeductorName").ToString
                    sprTDS26QB_Sheet1.Cells(intC, 2).Text = dt1.Rows(i).Item("CertificateNo").ToString
                    sprTDS26QB_Sheet1.Cells(intC, 3).Value = Val(dt1.Rows(i).Item("DeductedYear").ToString)
                    sprTDS26QB_Sheet1.Cells(intC, 4).Value = Val(dt1.Rows(i).Item("AmountBroughtfd").ToString)
                    sprTDS26QB_Sheet1.Cells(intC, 5).Value = Val(dt1.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS26QB_Sheet1.Cells(intC, 6).Value = Val(dt1.Rows(i).Item("AmountClaimed").ToString)
                    ' Column 7 is not written here or in the 16A branch below.
                    sprTDS26QB_Sheet1.Cells(intC, 8).Value = Val(dt1.Rows(i).Item("AmountCarryfd").ToString)
                    intC = intC + 1
                ElseIf dt1.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                    sprTCS_Sheet1.Cells(intTCS, 0).Text = dt1.Rows(i).Item("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(intTCS, 1).Text = dt1.Rows(i).Item("DeductorName").ToString
                    sprTCS_Sheet1.Cells(intTCS, 2).Value = Val(dt1.Rows(i).Item("TaxDeducted").ToString)
                    sprTCS_Sheet1.Cells(intTCS, 3).Value = Val(dt1.Rows(i).Item("AmountClaimed").ToString)
                    intTCS += 1
                Else
                    sprTDS16A_Sheet1.Cells(intT, 0).Text = dt1.Rows(i).Item("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(intT, 1).Text = dt1.Rows(i).Item("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(intT, 2).Text = dt1.Rows(i).Item("CertificateNo").ToString
                    sprTDS16A_Sheet1.Cells(intT, 3).Value = Val(dt1.Rows(i).Item("DeductedYear").ToString)
                    sprTDS16A_Sheet1.Cells(intT, 4).Value = Val(dt1.Rows(i).Item("AmountBroughtfd").ToString)
                    sprTDS16A_Sheet1.Cells(intT, 5).Value = Val(dt1.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS16A_Sheet1.Cells(intT, 6).Value = Val(dt1.Rows(i).Item("AmountClaimed").ToString)
                    sprTDS16A_Sheet1.Cells(intT, 8).Value = Val(dt1.Rows(i).Item("AmountCarryfd").ToString)
                    intT = intT + 1
                End If
            Next i
        End If
        ' These handlers run even when TDSDetails returned no rows, so their totals are still
        ' reset to match the sheets.
        sprTDS26QB_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
L0:
        Exit Sub
' Any runtime error jumps here, is logged and reported, then resumes at L0 to leave the method.
' Rows written before the error stay on the sheets.
L1:
        ClsError.LogError("frmITR3 - FillScheduleTDS")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        Cursor = Cursors.WaitCursor
        ' The form is cleared before filling so values from a previous fill or import cannot
        ' survive into fields the computation leaves empty.
        ClearForm()
        FillFromDataBase()
        Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub
    ''' <summary>
    ''' Generates the return XML, then raises warnings for cases the XML step does not block: an
    ''' empty Schedule AL above the income limit, an interest date in a different month from the
    ''' filing date, and a refund account shared with another assessee.
    ''' </summary>
    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs) Handles PicGenerateXML.Click
        Dim dblTemp As Double
        Dim i As Int16
        On Error GoTo L1
        ' strAY is compared as text. This works because every value has the same "YYYY-YY" shape,
        ' so for example "2017-18" is less than "2018-19" at the fourth character, '7' against
        ' '8'.
        If strAY >= "2018-19" Then
            MsgBox("Retun form in Old Format of AY 2017-18. New ITR form for AY 2018-19 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation + vbOKOnly)
            Exit Sub
        End If
        If LicenseType <> "P" Then
            MsgBox("Contact Northwind Software to subscriber e-Return Support.", vbInformation)
            Exit Sub
        End If
        ' The shared flag is cleared before generation starts.
        blnSaveReturn = False
        ' Years from 2017-18 use the 2017 generator. Because 2018-19 and later already returned
        ' above, in practice this branch means 2017-18 only.
        If strAY >= "2017-18" Then
            GenerateXML2017("")
        Else
            GenerateXML("")
        End If
        If strAY >= "2017-18" Then
            ' Adds column 1 across every used row of the 2017 Schedule AL sheet. A total of 0
            ' counts as "not filled".
            For i = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1
                dblTemp = dblTemp + Val(sprSchAL17_Sheet1.Cells(i, 1).Value)
            Next
            ' Warns only when all four Schedule AL sources are empty (the text box, the summed
            ' sheet, the immovable asset sheet and the AOP sheet) and income exceeds 5000000, the
            ' 50 lakh limit in the message.
            If Val(txtScheduleAL.Text) = 0 And dblTemp = 0 And sprImmovableAsset_Sheet1.NonEmptyRowCount = 0 And sprAOPDetails_Sheet1.NonEmptyRowCount = 0 And Val(txtBalanceTotalIncome.Text) > 5000000 Then
                MessageBox.Show("Total Income is greater than 50 Lakhs, but Schedule AL is not Fill.")
            End If
        Else
            If strAY = "2016-17" Then
                ' For 2016-17 and earlier, cell (14,5) of the older sheet stands for the whole
                ' schedule. The limit is 5000000 for 2016-17 and 2500000 for earlier years.
                If Val(sprSchAL_Sheet1.Cells(14, 5).Value) = 0 And Val(txtBalanceTotalIncome.Text) > 5000000 Then
                    MessageBox.Show("Total Income is greater than 50 Lakhs, but Schedule AL is not Fill.")
                End If
            Else
                If Val(sprSchAL_Sheet1.Cells(14, 5).Value) = 0 And Val(txtBalanceTotalIncome.Text) > 2500000 Then
                    MessageBox.Show("Total Income is greater than 25 Lakhs, but Schedule AL is not Fill.")
                End If
            End If
        End If
        CheckXMLFileForValidation(1)
        ' Checked only for an original return, meaning type text starting with "O", that has no
        ' receipt number yet. Revised returns skip the interest-date check.
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtReceiptNo.Text.Trim = "" Then
            If IsDate(mskFormDate.Text) Then
                ' Compares only the two-digit month. Interest computed in month 07 with filing in
                ' month 08 raises the message, while two dates in the same month do not.
                If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                    MessageBox.Show("Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text)
                End If
            End If
        End If
        Dim assnam As String
        ' Account numbers of five characters or fewer skip the duplicate check.
        If Len(txtBankAcNumber.Text) > 5 Then
            assnam = ""
            ' The account number is escaped before it is put into the SQL. The current assessee is
            ' excluded, so only other assessees who hold the same account are found.
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & MySqlHelper.EscapeString(Trim(txtBankAcNumber.Text)) & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            assnam = Connect.Getsqlvalue(strsql, Nothing).ToString
            ' A non-empty name means another assessee holds this account. The message warns the
            ' user but does not stop the generated XML.
            If assnam <> "" Then
                MsgBox("Bank A/C entered for Refund Details is also assign to Assessee.'" & assnam.ToString & "' please check.", vbCritical)
            End If
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR3 - PicGenerateXML_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        On Error GoTo L1
        Dim objOpenFile As New OpenFileDialog
        objOpenFile.DefaultExt = ".xml"
        objOpenFile.Filter = "XML File (*.xml)|*.xml"
        Dim dr As DialogResult
        dr = objOpenFile.ShowDialog
        ' Cancelling returns before ClearForm, so the data already on the form is kept.
        If dr = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        ClearForm()
        ' The form is cleared first so that fields absent from the chosen XML file do not keep
        ' older values.
        ImportFromXML(objOpenFile.FileName)
        lblFillFrom.Text = "Filled From XML File"
        lblFillFrom.ForeColor = Color.Blue
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR3 - PicImportXML_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        On Error GoTo L1
        Cursor = Cursors.WaitCursor
        ' From 2016-17 the acknowledgement is built as a Word document. Earlier years use the
        ' Crystal report file in the Report folder under the startup path.
        If strAY >= "2016-17" Then
            PopulateWordAcknowledgement16()
        Else
            ' The shared ReportToPreview is replaced with a new report object so that nothing from
            ' a previous preview carries over.
            ReportToPreview = Nothing
            ReportToPreview = New ReportClass
            ReportToPreview.FileName = Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt"
            If System.IO.File.Exists(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt") Then
                ReportToPreview.Load(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt", OpenReportMethod.OpenReportByDefault)
                ' PopulateNonERetAck is called only after Load succeeds, because it fills the
                ' report that was just loaded.
                PopulateNonERetAck()
                ' The shared viewer form displays whichever report was assigned last.
                frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
                frmReportViewerSrc.Show()
            Else
                MessageBox.Show("File Not Exit.")
            End If
        End If
        Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR3 - PicNonEReturnAckno_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        On Error GoTo L1
        Cursor = Cursors.WaitCursor

        ' From 2016-17 the preview always comes from WordPrint. For earlier years the Crystal
        ' layout is used only when chkOldStyle is checked; otherwise WordPrint is used as well.
        If strAY >= "2016-17" Then
            WordPrint()
        Else
            If chkOldStyle.Checked = True Then
                ' Old rows for this assessee and year are deleted before the five SaveTablePrint
                ' methods write new ones, so the report reads only the current data and no
                ' duplicates.
                strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Connect.RunSql(strsql)

                SaveTablePrintIT()
                SaveTablePrintTDS1()
                SaveTablePrintTDS2()
                SaveTablePrintBankAccount()
                SaveTablePrintTCS()

                ReportToPreview = Nothing
                ReportToPreview = New ReportClass
                ReportToPreview.FileName = Application.StartupPath & "\Report\ITR3-15.rpt"
                If System.IO.File.Exists(Application.StartupPath & "\Report\ITR3-15.rpt") Then
                    ' The ten-plus PreviewPage and schedule methods below need this loaded report.
                    ' They run only when the file exists and Load has succeeded.
                    ReportToPreview.Load(Application.StartupPath & "\Report\ITR3-15.rpt", OpenReportMethod.OpenReportByDefault)

                    PreviewPage1()
                    PreviewPage2()
                    PreviewPage3()
                    PreviewPage4()
                    PreviewPage5()
                    PreviewPage6()
                    PreviewPage7()
                    PreviewPage8()
                    PreviewPage9()
                    PreviewPage10()
                    PreviewPage11()
                    PreviewScheduleIT()
                    PreviewScheduleTDS1()
                    PreviewScheduleTDS2()
                    PreviewScheduleTCS()
                    ' The report is handed to the shared viewer only after every page and schedule
                    ' has been filled.
                    frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
                    frmReportViewerSrc.Show()
                Else
                    MessageBox.Show("ITR3-15.rpt File is not exit.")
                End If
            Else
                WordPrint()
            End If
        End If
        Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR3 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub


End Class
