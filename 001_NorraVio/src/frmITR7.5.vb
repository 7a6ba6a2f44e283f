' Loads an ITR-7 return's tax-payment and TDS/TCS schedules from the database into spreadsheet
' grids, and handles the form's save, fill-from-computation and validate actions. FillScheduleTDS
' runs one query per table, building each SQL string from the shared assessee number and
' assessment year. It appends the rows to the grids, then calls each grid's change handler
' directly so that values derived from the rows are refreshed. Saving builds a file path from the
' shared folder, the assessee, the year and the return type, and writes the XML there through
' GenerateXML. Each handler that uses On Error logs and reports the error, then leaves through its
' L0 label instead of stopping the form.
Option Explicit On

Imports Microsoft.office.Interop
Imports System.IO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.Drawing


Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True when the save handler starts, before any check, so it stays True even when the
    ''' save stops early.
    ''' </summary>
    Dim blnSaveReturn As Boolean

    Friend WithEvents sprAuditSec_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The save handler tests this box's text for the year check, while the file name uses strAY
    ''' instead.
    ''' </summary>
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS26QB_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' The three payment tables and the TDSDetails table are read in a fixed order, and each source
    ''' adds rows after those already filled rather than overwriting them.
    ''' </summary>
    Private Sub FillScheduleTDS()
        On Error GoTo L1

        ''***************************************TDS SCHEDULE********************************************************

        Dim i, TDSCount, RowCountTCS, RowCountTDS16A As Integer
        Dim DTTDS As DataTable
        DTTDS = New DataTable

        '     ADVANCE / SELF ASSESSMENT TAX MOVED FROM TDS SHEET TO ADVANCE TAX SHEET
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' Challans from AdvTaxDetails go in first and are labelled "Advance Tax". Only challans
        ' whose amount is above zero take a grid row.
        DTTDS = Connect.GetTable(strsql)
        Dim iRow As Integer
        iRow = 0
        ' iRow is shared by this loop and the next two, so advance-tax, then
        ' TaxPaidbeforeSelfAssessment, then SATax rows appear one after another in the same grid.
        For i = 0 To DTTDS.Rows.Count - 1
            ' The grid grows as soon as iRow reaches its last row, so a blank row always stays
            ' below the filled ones. For example, with RowCount 5 and iRow 4, RowCount becomes 6,
            ' row 4 is written and row 5 stays empty.
            If iRow >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            If IIf(IsDBNull(DTTDS.Rows(i).Item("ChallanAmount")), 0, Val(DTTDS.Rows(i).Item("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(iRow, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(iRow, 1).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("BSRCode")), "", DTTDS.Rows(i).Item("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(iRow, 2).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("ChallanDate")), "", DTTDS.Rows(i).Item("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(iRow, 3).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("ChallanNo")), "", DTTDS.Rows(i).Item("ChallanNo"))
                sprAdvanceTax_Sheet1.Cells(iRow, 4).Value = IIf(IsDBNull(DTTDS.Rows(i).Item("ChallanAmount")), 0, Val(DTTDS.Rows(i).Item("ChallanAmount")))
                iRow += 1
            End If
        Next

        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        DTTDS = Connect.GetTable(strsql)
        ' Every row from this table is written, with no amount filter, and is labelled "SA Tax".
        For i = 0 To DTTDS.Rows.Count - 1
            If iRow >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(iRow, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(iRow, 1).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("BSRCode")), "", DTTDS.Rows(i).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(iRow, 2).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("DateOfPayment")), "", DTTDS.Rows(i).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(iRow, 3).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("ChallanSrNo")), "", DTTDS.Rows(i).Item("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(iRow, 4).Value = IIf(IsDBNull(DTTDS.Rows(i).Item("Amount")), 0, Val(DTTDS.Rows(i).Item("Amount")))
            iRow += 1
        Next

        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        Dim DTSATax As DataTable
        DTSATax = Connect.GetTable(strsql)
        ' SATax rows are also labelled "SA Tax" and continue after the previous table's rows, with
        ' blank amounts read as 0.
        For i = 0 To DTSATax.Rows.Count - 1
            If iRow >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(iRow, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(iRow, 1).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("BSRCode")), "", DTSATax.Rows(i).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(iRow, 2).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("DateOfPayment")), "", DTSATax.Rows(i).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(iRow, 3).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("ChallanSrNo")), "", DTSATax.Rows(i).Item("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(iRow, 4).Value = Val(IIf(IsDBNull(DTSATax.Rows(i).Item("Amount")), 0, DTSATax.Rows(i).Item("Amount")))
            iRow += 1
        Next
        ' The change handler is called as if cell (0,0) had been edited, so that anything it
        ' computes from the advance-tax rows reflects the bulk fill.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        DTTDS = Connect.GetTable(strsql)
        ' Each record is placed in at most one of three grids, each with its own row counter.
        ' Records matching neither the two descriptions nor the TDS or TCS type are dropped.
        For i = 0 To DTTDS.Rows.Count - 1
            ' All three grids are checked for room before the record is classified. A grid grows
            ' only when its counter has reached its row count, so it does not keep a spare row.
            If RowCountTDS16A >= sprTDS16A_Sheet1.RowCount Then sprTDS16A_Sheet1.RowCount += 1
            If TDSCount >= sprTDS26QB_Sheet1.RowCount Then sprTDS26QB_Sheet1.RowCount += 1
            If RowCountTCS >= sprTCS_Sheet1.RowCount Then sprTCS_Sheet1.RowCount += 1
            ' A 194IB or 194IA description sends the record to the 26QB grid whatever its TDSTCS
            ' value, because this test runs before the TCS and TDS tests.
            If DTTDS.Rows(i).Item("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or DTTDS.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                sprTDS26QB_Sheet1.Cells(TDSCount, 1).Text = DTTDS.Rows(i).Item("DeductorTAN").ToString
                sprTDS26QB_Sheet1.Cells(TDSCount, 2).Text = DTTDS.Rows(i).Item("DeductorName").ToString
                sprTDS26QB_Sheet1.Cells(TDSCount, 3).Text = DTTDS.Rows(i).Item("CertificateNo").ToString
                sprTDS26QB_Sheet1.Cells(TDSCount, 5).Text = Val(DTTDS.Rows(i).Item("AmountBroughtfd").ToString)
                ' The deducted year is shown only for brought-forward amounts. For example, "1500"
                ' gives Val 1500, so column 4 gets the year, while "0" or blank gives 0 and column
                ' 4 stays empty.
                If Val(DTTDS.Rows(i).Item("AmountBroughtfd").ToString) > 0 Then sprTDS26QB_Sheet1.Cells(TDSCount, 4).Text = DTTDS.Rows(i).Item("DeductedYear").ToString
                ' A non-blank TDSFor marks tax claimed for another PAN. Its amounts go to columns
                ' 7, 8, 11 and 12 and the PAN to columns 9 and 13, while self entries use only
                ' columns 6 and 10.
                If Trim(DTTDS.Rows(i).Item("TDSFor").ToString) <> "" Then
                    sprTDS26QB_Sheet1.Cells(TDSCount, 0).Text = "O - Other PAN"
                    sprTDS26QB_Sheet1.Cells(TDSCount, 8).Text = Val(DTTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS26QB_Sheet1.Cells(TDSCount, 12).Text = Val(DTTDS.Rows(i).Item("AmountClaimed").ToString)
                    sprTDS26QB_Sheet1.Cells(TDSCount, 7).Text = Val(DTTDS.Rows(i).Item("OthIncome").ToString)
                    sprTDS26QB_Sheet1.Cells(TDSCount, 11).Text = Val(DTTDS.Rows(i).Item("OthIncome").ToString)
                    sprTDS26QB_Sheet1.Cells(TDSCount, 9).Text = DTTDS.Rows(i).Item("OthPAN").ToString
                    sprTDS26QB_Sheet1.Cells(TDSCount, 13).Text = DTTDS.Rows(i).Item("OthPAN").ToString
                Else
                    sprTDS26QB_Sheet1.Cells(TDSCount, 0).Text = "S - Self"
                    sprTDS26QB_Sheet1.Cells(TDSCount, 6).Text = Val(DTTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS26QB_Sheet1.Cells(TDSCount, 10).Text = Val(DTTDS.Rows(i).Item("AmountClaimed").ToString)
                End If
                TDSCount += 1
            ElseIf DTTDS.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                sprTCS_Sheet1.Cells(RowCountTCS, 0).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("DeductorTAN")), "", DTTDS.Rows(i).Item("DeductorTAN"))
                sprTCS_Sheet1.Cells(RowCountTCS, 1).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("DeductorName")), "", DTTDS.Rows(i).Item("DeductorName"))
                sprTCS_Sheet1.Cells(RowCountTCS, 2).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("DeductedYear")), "", DTTDS.Rows(i).Item("DeductedYear"))
                sprTCS_Sheet1.Cells(RowCountTCS, 3).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("AmountBroughtfd")), "", DTTDS.Rows(i).Item("AmountBroughtfd"))
                sprTCS_Sheet1.Cells(RowCountTCS, 4).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("TaxDeducted")), "", DTTDS.Rows(i).Item("TaxDeducted"))
                sprTCS_Sheet1.Cells(RowCountTCS, 5).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("AmountClaimed")), "", DTTDS.Rows(i).Item("AmountClaimed"))
                sprTCS_Sheet1.Cells(RowCountTCS, 6).Text = IIf(IsDBNull(DTTDS.Rows(i).Item("AmountCarryfd")), "", DTTDS.Rows(i).Item("AmountCarryfd"))

                RowCountTCS = RowCountTCS + 1
            ElseIf DTTDS.Rows(i).Item("TDSTCS").ToString = "TDS" Then
                sprTDS16A_Sheet1.Cells(RowCountTDS16A, 1).Text = DTTDS.Rows(i).Item("DeductorTAN").ToString
                sprTDS16A_Sheet1.Cells(RowCountTDS16A, 2).Text = DTTDS.Rows(i).Item("DeductorName").ToString
                sprTDS16A_Sheet1.Cells(RowCountTDS16A, 3).Text = DTTDS.Rows(i).Item("CertificateNo").ToString
                sprTDS16A_Sheet1.Cells(RowCountTDS16A, 5).Text = Val(DTTDS.Rows(i).Item("AmountBroughtfd").ToString)
                ' The same brought-forward rule as in the 26QB branch: column 4 gets the year only
                ' when Val of the amount is above zero.
                If Val(DTTDS.Rows(i).Item("AmountBroughtfd").ToString) > 0 Then sprTDS16A_Sheet1.Cells(RowCountTDS16A, 4).Text = DTTDS.Rows(i).Item("DeductedYear").ToString
                If Trim(DTTDS.Rows(i).Item("TDSFor").ToString) <> "" Then
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 0).Text = "O - Other PAN"
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 8).Text = Val(DTTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 12).Text = Val(DTTDS.Rows(i).Item("AmountClaimed").ToString)
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 7).Text = Val(DTTDS.Rows(i).Item("OthIncome").ToString)
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 11).Text = Val(DTTDS.Rows(i).Item("OthIncome").ToString)
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 9).Text = DTTDS.Rows(i).Item("OthPAN").ToString
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 13).Text = DTTDS.Rows(i).Item("OthPAN").ToString
                Else
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 0).Text = "S - Self"
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 6).Text = Val(DTTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS16A_Sheet1.Cells(RowCountTDS16A, 10).Text = Val(DTTDS.Rows(i).Item("AmountClaimed").ToString)
                End If

                RowCountTDS16A = RowCountTDS16A + 1
            End If
        Next

        DTTDS.Dispose()
        ' The three change handlers are called for the same reason as the advance-tax one, now
        ' that all TDS and TCS rows are in place.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR7 - FillScheduleTDS")
        ClsError.ReportErrors()
        Resume L0
    End Sub


    ''' <summary>
    ''' The checks run before any file is touched, so an early exit leaves the existing XML file as
    ''' it was.
    ''' </summary>
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo L1

        blnSaveReturn = True
        Dim strXMLfilename As String
        ' This is an ordinal string comparison. For example, "2020-21" and "2019-20" stop the
        ' save, while "2018-19" goes on.
        If txtAY.Text >= "2019-20" Then
            MsgBox("Return form For A.Y. 2019-20 is not notified." & vbCrLf &
            "We are providing the ITR Return Form temporarily for A.Y. 2018-19 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.",
           MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Without a shared folder no file path can be built, so the save stops here.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        If cboReturnType.Text = "Revised" Then
            strXMLfilename = DBPath & "\ITR\ITR-7 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strXMLfilename = DBPath & "\ITR\ITR-7 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strXMLfilename = DBPath & "\ITR\ITR-7 " & intAssesseeNo & " " & strAY & "D"
        Else
            strXMLfilename = DBPath & "\ITR\ITR-7 " & intAssesseeNo & " " & strAY
        End If

        Dim LOC As String
        LOC = DBPath & "\ITR"
        ' The ITR subfolder is created if needed so that the delete and write below have a folder
        ' to work in.
        If FileIO.FileSystem.DirectoryExists(LOC) = False Then FileIO.FileSystem.CreateDirectory(LOC)

        ' Any earlier file with the same name is removed first, so GenerateXML writes a new file
        ' rather than meeting an old one.
        If FileIO.FileSystem.FileExists(strXMLfilename) = True Then FileIO.FileSystem.DeleteFile(strXMLfilename)

        GenerateXML(strXMLfilename)


        ' When database saving is switched on, the file just written is also stored under the key
        ' "ITR7".
        If blnSaveinDB = True Then
            Dim objDBFile As New clsSaveXMLtoDB
            objDBFile.savefilestoDB("ITR7", strXMLfilename)
        End If

        lblFillFrom.Text = "Data Saved"
        lblFillFrom.ForeColor = System.Drawing.Color.Red
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR7 - PicSave_Click")
        ClsError.ReportErrors()
        Resume L0

    End Sub

    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo L1
        ' ClearForm runs before FillFromDataBase so that values from a previous fill do not remain
        ' in cells the new data leaves empty.
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = System.Drawing.Color.Blue
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR7 - PicFillFrmComputation_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicValidateData_Click(sender As Object, e As EventArgs)
        ' The XML check runs first, and the audit-grid check below runs after it whatever it
        ' finds. This handler has no error trap.
        CheckXMLFileForValidation(0)
        ' NonEmptyRowCount is zero only when no row of the audit grid holds data, so one filled
        ' row is enough to pass.
        If sprAuditSec_Sheet1.NonEmptyRowCount = 0 Then
            MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "GalreRen IT", MessageBoxButtons.OK)
            Exit Sub
        End If
    End Sub
End Class
