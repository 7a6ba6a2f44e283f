' Loads the current assessee's tax-payment and deduction records for the selected assessment year
' into the form's spreadsheet grids, and handles the fill, save and validate buttons.
' FillScheduleTDS reads four tables through Connect.GetTable and routes each record to the
' advance-tax, TDS or TCS grid. It then raises each grid's change handler with a synthetic change,
' as if the user had edited it. Every routine reads shared form state: intAssesseeNo, strAY,
' strsql and DBPath. Saving writes an XML file under DBPath\ITR, named by return type, and copies
' it into the database only when blnSaveinDB is set.
Option Explicit On
Imports System.IO.FileStream
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports vb = Microsoft.VisualBasic

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the advance/self-assessment tax grid from three tables, then spreads TDSDetails rows
    ''' over the salary, 26QB, 16A and TCS grids. Existing grid rows are overwritten from row 0, and
    ''' a grid gains a row only when its counter reaches its RowCount.
    ''' </summary>
    Private Sub FillScheduleTDS()
        On Error GoTo ErrHandler
        Dim dt As New DataTable
        ' k is the next row in the advance-tax grid. l, j, m and n are the next rows in the TDS16,
        ' TDS26QB, TDS16A and TCS grids, and all start at 0 as unassigned Int32 locals.
        Dim i, j, k, l, m, n As Int32
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        Dim dt1 As DataTable
        ' k is not reset between the three loops below, so SA Tax rows follow the advance-tax rows
        ' in one grid.
        k = 0
        With dt
            For i = 0 To .Rows.Count - 1
                If k >= sprAdvanceTax_Sheet1.RowCount Then
                    sprAdvanceTax_Sheet1.RowCount += 1
                End If
                ' Only advance-tax challans with a positive amount are written, and a null amount
                ' counts as 0. For amounts 5000, 0 and 3000, the grid gets rows 0 and 1 and k ends
                ' at 2.
                If IIf(IsDBNull(.Rows(i)("ChallanAmount")) = True, 0, Val(.Rows(i)("ChallanAmount"))) > 0 Then
                    sprAdvanceTax_Sheet1.Cells(k, 0).Text = "Advance Tax"
                    sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(.Rows(i)("BSRCode")) = True, "", .Rows(i)("BSRCode"))
                    sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(.Rows(i)("ChallanDate")) = True, "", .Rows(i)("ChallanDate"))
                    sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(.Rows(i)("ChallanNo")) = True, "", .Rows(i)("ChallanNo"))
                    sprAdvanceTax_Sheet1.Cells(k, 4).Value = IIf(IsDBNull(.Rows(i)("ChallanAmount")) = True, 0, Val(.Rows(i)("ChallanAmount")))
                    k += 1
                End If
            Next
        End With

        ' Rows here carry no amount filter, so every self-assessment payment is listed, including
        ' zero amounts.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt = Connect.GetTable(strsql)
        With dt
            For i = 0 To .Rows.Count - 1
                If k >= sprAdvanceTax_Sheet1.RowCount Then
                    sprAdvanceTax_Sheet1.RowCount += 1
                End If
                sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
                sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(.Rows(i)("BSRCode")) = True, "", .Rows(i)("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(.Rows(i)("DateOfPayment")) = True, "", .Rows(i)("DateOfPayment"))
                sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(.Rows(i)("ChallanSrNo")) = True, "", .Rows(i)("ChallanSrNo"))
                sprAdvanceTax_Sheet1.Cells(k, 4).Value = IIf(IsDBNull(.Rows(i)("Amount")) = True, 0, Val(.Rows(i)("Amount")))
                k += 1
            Next
        End With

        dt1 = New DataTable
        ' SATax rows are labelled "SA Tax" like the previous table and continue at the same k.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = Connect.GetTable(strsql)
        With dt1
            For i = 0 To .Rows.Count - 1
                If k >= sprAdvanceTax_Sheet1.RowCount Then
                    sprAdvanceTax_Sheet1.RowCount += 1
                End If
                sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
                sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(.Rows(i)("BSRCode")) = True, "", .Rows(i)("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(.Rows(i)("DateOfPayment")) = True, "", .Rows(i)("DateOfPayment"))
                sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(.Rows(i)("ChallanSrNo")) = True, "", .Rows(i)("ChallanSrNo"))
                sprAdvanceTax_Sheet1.Cells(k, 4).Value = Val(IIf(IsDBNull(.Rows(i)("Amount")) = True, 0, .Rows(i)("Amount")))
                k += 1
            Next
        End With
        ' Raises the grid's change handler with a synthetic change at row 0, column 0, once all
        ' payment rows are in place.
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        Dim m1 As Integer
        If dt.Rows.Count > 0 Then
            m1 = dt.Rows.Count - 1
            ' k is reused here as the index over TDS records; its earlier value as the advance-tax
            ' row count is no longer needed.
            For k = 0 To m1
                ' All four grids are grown before the record's destination is known, so each one
                ' has a row ready at its counter.
                If l >= sprTDS16_Sheet1.RowCount Then
                    sprTDS16_Sheet1.RowCount += 1
                End If
                If j >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If m >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If n >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If
                ' Checks run in order: a salary description wins, then the 194IA description, then
                ' the TDSTCS flag. Any other record lands in the 16A grid, so a TCS record with a
                ' salary description goes to the salary grid.
                If dt.Rows(k).Item("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(l, 0).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorTAN")) = True, "", dt.Rows(k).Item("DeductorTAN"))
                    sprTDS16_Sheet1.Cells(l, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorName")) = True, "", dt.Rows(k).Item("DeductorName"))
                    ' A null value becomes "", and Val("") gives 0, so missing amounts show as 0.
                    sprTDS16_Sheet1.Cells(l, 2).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountPaid")) = True, "", dt.Rows(k).Item("AmountPaid")))
                    sprTDS16_Sheet1.Cells(l, 3).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountClaimed")) = True, "", dt.Rows(k).Item("AmountClaimed")))
                    l += 1
                ElseIf dt.Rows(k).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(j, 0).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorTAN")) = True, "", dt.Rows(k).Item("DeductorTAN"))
                    sprTDS26QB_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorName")) = True, "", dt.Rows(k).Item("DeductorName"))
                    sprTDS26QB_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("CertificateNo")) = True, "", dt.Rows(k).Item("CertificateNo"))
                    sprTDS26QB_Sheet1.Cells(j, 3).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("DeductedYear")) = True, "", dt.Rows(k).Item("DeductedYear")))
                    sprTDS26QB_Sheet1.Cells(j, 4).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountBroughtfd")) = True, "", dt.Rows(k).Item("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(j, 5).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("TaxDeducted")) = True, "", dt.Rows(k).Item("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(j, 6).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountClaimed")) = True, "", dt.Rows(k).Item("AmountClaimed")))
                    ' Column 7 is not filled from the record in this grid.
                    sprTDS26QB_Sheet1.Cells(j, 8).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountCarryfd")) = True, "", dt.Rows(k).Item("AmountCarryfd")))
                    j += 1
                ElseIf dt.Rows(k).Item("TDSTCS").ToString = "TCS" Then
                    ' The years compare as strings, which orders correctly for the fixed "yyyy-yy"
                    ' form. For "2015-16" the TCS record is dropped and n does not advance.
                    If strAY < "2016-17" Then
                        'Do Nothing
                    Else
                        sprTCS_Sheet1.Cells(n, 0).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorTAN")) = True, "", dt.Rows(k).Item("DeductorTAN"))
                        sprTCS_Sheet1.Cells(n, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorName")) = True, "", dt.Rows(k).Item("DeductorName"))
                        sprTCS_Sheet1.Cells(n, 2).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("TaxDeducted")) = True, "", dt.Rows(k).Item("TaxDeducted")))
                        sprTCS_Sheet1.Cells(n, 3).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountClaimed")) = True, "", dt.Rows(k).Item("AmountClaimed")))
                        n += 1
                    End If
                Else
                    sprTDS16A_Sheet1.Cells(m, 0).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorTAN")) = True, "", dt.Rows(k).Item("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(m, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("DeductorName")) = True, "", dt.Rows(k).Item("DeductorName"))
                    sprTDS16A_Sheet1.Cells(m, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("CertificateNo")) = True, "", dt.Rows(k).Item("CertificateNo"))
                    sprTDS16A_Sheet1.Cells(m, 3).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("DeductedYear")) = True, "", dt.Rows(k).Item("DeductedYear")))
                    sprTDS16A_Sheet1.Cells(m, 4).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountBroughtfd")) = True, "", dt.Rows(k).Item("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(m, 5).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("TaxDeducted")) = True, "", dt.Rows(k).Item("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(m, 6).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountClaimed")) = True, "", dt.Rows(k).Item("AmountClaimed")))
                    ' Column 7 is left unfilled here as in the 26QB grid.
                    sprTDS16A_Sheet1.Cells(m, 8).Value = Val(IIf(IsDBNull(dt.Rows(k).Item("AmountCarryfd")) = True, "", dt.Rows(k).Item("AmountCarryfd")))
                    m += 1
                End If
            Next
        End If

        ' The change handlers run even when TDSDetails returned no rows.
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))

Proc_Exit:
        Exit Sub

' Logs the failure under this method's name, reports it and leaves through Proc_Exit, so the grids
' keep whatever was written before the error.
ErrHandler:
        Call ClsError.LogError("frmITR2 - FillScheduleTDS")
        Call ClsError.ReportErrors()
        Resume Proc_Exit

    End Sub

    ''' <summary>
    ''' Clears the form and refills it from the database.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicFillFrmComputation.Click

        On Error GoTo err_handle
        Cursor = Cursors.WaitCursor

        Call ClearForm()
        Call FillFromDataBase()

' The status label is set even after an error, because the handler resumes here.
proc_exit:
        Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
        Exit Sub

err_handle:
        Call ClsError.LogError("frmITR2 - PicFillFrmComputation_Click")
        Call ClsError.ReportErrors()
        Resume proc_exit

    End Sub

    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicSave.Click

        On Error GoTo err_handle
        ' The flag is raised before the checks below and stays set even when the method returns
        ' early.
        blnSaveReturn = True

        ' String comparison of the year blocks "2017-18" and every later year before anything is
        ' written.
        If strAY >= "2017-18" Then
            MsgBox("Retun form in Old Format of AY 2016-17. New ITR form for AY 2017-18 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation)
            Exit Sub
        End If
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        lblFillFrom.Text = ""
        Dim xmlpath As String
        If cboFormType.Text = "Revised" Then
            xmlpath = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            xmlpath = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            xmlpath = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "D"
        Else
            xmlpath = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY
        End If
        Dim DBPath1 As String = DBPath & "\ITR"
        ' The ITR folder is created on first save. An existing file of the same name is deleted so
        ' GenerateXML starts from a fresh path.
        If Not FileIO.FileSystem.DirectoryExists(DBPath1) Then FileIO.FileSystem.CreateDirectory(DBPath1)
        If FileIO.FileSystem.FileExists(xmlpath) Then FileIO.FileSystem.DeleteFile(xmlpath)
        Call GenerateXML(xmlpath)

        Dim obj As clsSaveXMLtoDB
        ' The XML file stays on disk either way; the database copy is made only when blnSaveinDB
        ' is set.
        If blnSaveinDB = True Then
            obj = New clsSaveXMLtoDB
            obj.savefilestoDB("ITR2", xmlpath)
        End If
        ' This point is reached only when no error occurred; after an error the label stays blank.
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
proc_exit:
        Exit Sub

err_handle:
        Call ClsError.LogError("frmITR2 - PicSave_Click")
        Call ClsError.ReportErrors()
        Resume proc_exit

    End Sub

    Private Sub PicValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicValidateData.Click
        ' Validation is delegated entirely to CheckXMLFileForValidation, called with 0.
        Call CheckXMLFileForValidation(0)
    End Sub
End Class
