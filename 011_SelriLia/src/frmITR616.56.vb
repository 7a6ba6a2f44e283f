' Loads the dividend-distribution (DDT) and buy-back (BBS) schedules for the current assessee and
' assessment year from four database tables into spreadsheet grids, and handles the form's fill,
' save and validate picture buttons. Filling from computation first clears the form and then
' reloads it from the database. Saving builds a file name from the shared folder path, assessee
' number, year and form type, writes the return to that file with GenerateXML and, when
' blnSaveinDB is set, stores the file in the database. The code shares strsql, intAssesseeNo,
' strAY and DBPath with the rest of the class.
Option Strict Off
Option Explicit On

Imports System.IO
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True at the start of every save click.
    ''' </summary>
    Dim blnSaveReturn As Boolean

#Region "All Scheduule"
    ''' <summary>
    ''' Fills four grids in a fixed order: DDT summary, DDT payments, BBS summary, BBS payments.
    ''' Summary tables lay each database row out as a column, starting at column 4. Payment tables
    ''' lay each database row out as a grid row, starting at row 0. Any error jumps to the handler,
    ''' which logs and reports it under this method's name and exits, so grids filled before the
    ''' error keep their data.
    ''' </summary>
    Private Sub FillScheduleDDT_BBS()
        On Error GoTo Err_Renamed
        Dim dtScheduleDDT_BBS As New DataTable
        ' Summary records go in from column 4 onward, one column per record.
        Dim intCol As Integer = 4
        ' The year's single quotes are doubled so the value stays inside the SQL string literal.
        ' The assessee number is an integer and is inserted without quotes.
        strsql = "select * from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dtScheduleDDT_BBS = Connect.GetTable(strsql)
        For i As Integer = 0 To dtScheduleDDT_BBS.Rows.Count - 1
            ' Adds a column whenever the target reaches the last existing one, so one empty column
            ' is always left after the data. Example with ColumnCount 6: record 1 goes to column 4
            ' (4 < 5, no change); record 2 targets column 5, which equals 5, so ColumnCount
            ' becomes 7.
            If intCol >= sprDDT_Sheet1.ColumnCount - 1 Then
                sprDDT_Sheet1.ColumnCount += 1
            End If
            ' IIf evaluates both branches and then picks one; database nulls show as empty text.
            ' Rows 0–10 of the column map to fixed fields of the DDT record.
            sprDDT_Sheet1.Cells(0, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("DeclarationDate")), "", dtScheduleDDT_BBS.Rows(i).Item("DeclarationDate"))
            sprDDT_Sheet1.Cells(1, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("RateType")), "", dtScheduleDDT_BBS.Rows(i).Item("RateType"))
            sprDDT_Sheet1.Cells(2, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("InterimRate")), "", dtScheduleDDT_BBS.Rows(i).Item("InterimRate"))
            sprDDT_Sheet1.Cells(3, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("FinalRate")), "", dtScheduleDDT_BBS.Rows(i).Item("FinalRate"))
            sprDDT_Sheet1.Cells(4, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Dividend_Amt")), "", dtScheduleDDT_BBS.Rows(i).Item("Dividend_Amt"))
            sprDDT_Sheet1.Cells(5, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("AdditionalTax")), "", dtScheduleDDT_BBS.Rows(i).Item("AdditionalTax"))
            sprDDT_Sheet1.Cells(6, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("SC")), "", dtScheduleDDT_BBS.Rows(i).Item("SC"))
            sprDDT_Sheet1.Cells(7, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("EduCess")), "", dtScheduleDDT_BBS.Rows(i).Item("EduCess"))
            sprDDT_Sheet1.Cells(8, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("TotalTaxpayable")), "", dtScheduleDDT_BBS.Rows(i).Item("TotalTaxpayable"))
            sprDDT_Sheet1.Cells(9, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("InterestPayable")), "", dtScheduleDDT_BBS.Rows(i).Item("InterestPayable"))
            sprDDT_Sheet1.Cells(10, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Additional_TaxPlusInt")), "", dtScheduleDDT_BBS.Rows(i).Item("Additional_TaxPlusInt"))
            intCol = intCol + 1
        Next

        strsql = "select * from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dtScheduleDDT_BBS = Connect.GetTable(strsql)
        For i As Integer = 0 To dtScheduleDDT_BBS.Rows.Count - 1
            ' Same spare-slot rule as the columns, applied to rows. With RowCount 1, the first
            ' record (i = 0) grows the grid to 2 rows.
            If i >= sprDDTDetails_Sheet1.RowCount - 1 Then
                sprDDTDetails_Sheet1.RowCount += 1
            End If
            sprDDTDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("SrNo")), "", dtScheduleDDT_BBS.Rows(i).Item("SrNo"))
            sprDDTDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("DepositDate")), "", dtScheduleDDT_BBS.Rows(i).Item("DepositDate"))
            sprDDTDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BankName")), "", dtScheduleDDT_BBS.Rows(i).Item("BankName"))
            sprDDTDetails_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BranchName")), "", dtScheduleDDT_BBS.Rows(i).Item("BranchName"))
            sprDDTDetails_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BSRCode")), "", dtScheduleDDT_BBS.Rows(i).Item("BSRCode"))
            sprDDTDetails_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("ChallanSrNo")), "", dtScheduleDDT_BBS.Rows(i).Item("ChallanSrNo"))
            ' Amount is assigned through Value rather than Text, so the cell receives the raw
            ' database value, or "" when it is null.
            sprDDTDetails_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Amount")), "", dtScheduleDDT_BBS.Rows(i).Item("Amount"))
        Next

        dtScheduleDDT_BBS = New DataTable
        ' The column counter is reset so BBS records also start at column 4 of their own grid.
        intCol = 4
        strsql = "select * from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dtScheduleDDT_BBS = Connect.GetTable(strsql)
        For i As Integer = 0 To dtScheduleDDT_BBS.Rows.Count - 1
            If intCol >= sprBBS_Sheet1.ColumnCount - 1 Then
                sprBBS_Sheet1.ColumnCount += 1
            End If
            ' The BBS summary uses rows 0–11, one more than the DDT summary, because it adds net
            ' payable at the bottom.
            sprBBS_Sheet1.Cells(0, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("DeclarationDate")), "", dtScheduleDDT_BBS.Rows(i).Item("DeclarationDate"))
            sprBBS_Sheet1.Cells(1, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("AmtConsideration")), "", dtScheduleDDT_BBS.Rows(i).Item("AmtConsideration"))
            sprBBS_Sheet1.Cells(2, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("AmtReceive")), "", dtScheduleDDT_BBS.Rows(i).Item("AmtReceive"))
            sprBBS_Sheet1.Cells(3, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("DisIncome")), "", dtScheduleDDT_BBS.Rows(i).Item("DisIncome"))
            sprBBS_Sheet1.Cells(4, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("AdditionIncome")), "", dtScheduleDDT_BBS.Rows(i).Item("AdditionIncome"))
            sprBBS_Sheet1.Cells(5, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Surcharge")), "", dtScheduleDDT_BBS.Rows(i).Item("Surcharge"))
            sprBBS_Sheet1.Cells(6, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("EduCess")), "", dtScheduleDDT_BBS.Rows(i).Item("EduCess"))
            sprBBS_Sheet1.Cells(7, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("TotalTaxpayable")), "", dtScheduleDDT_BBS.Rows(i).Item("TotalTaxpayable"))
            sprBBS_Sheet1.Cells(8, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("InterestPayable")), "", dtScheduleDDT_BBS.Rows(i).Item("InterestPayable"))
            sprBBS_Sheet1.Cells(9, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Additional_TaxPlusInt")), "", dtScheduleDDT_BBS.Rows(i).Item("Additional_TaxPlusInt"))
            sprBBS_Sheet1.Cells(10, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("TaxPlusInterest")), "", dtScheduleDDT_BBS.Rows(i).Item("TaxPlusInterest"))
            sprBBS_Sheet1.Cells(11, intCol).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("NetPayable")), "", dtScheduleDDT_BBS.Rows(i).Item("NetPayable"))
            intCol = intCol + 1
        Next

        strsql = "select * from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dtScheduleDDT_BBS = Connect.GetTable(strsql)
        ' Same row layout and growth rule as the DDT payment grid, with identical field names.
        For i As Integer = 0 To dtScheduleDDT_BBS.Rows.Count - 1
            If i >= sprBBSDetail_Sheet1.RowCount - 1 Then
                sprBBSDetail_Sheet1.RowCount += 1
            End If
            sprBBSDetail_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("SrNo")), "", dtScheduleDDT_BBS.Rows(i).Item("SrNo"))
            sprBBSDetail_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("DepositDate")), "", dtScheduleDDT_BBS.Rows(i).Item("DepositDate"))
            sprBBSDetail_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BankName")), "", dtScheduleDDT_BBS.Rows(i).Item("BankName"))
            sprBBSDetail_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BranchName")), "", dtScheduleDDT_BBS.Rows(i).Item("BranchName"))
            sprBBSDetail_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("BSRCode")), "", dtScheduleDDT_BBS.Rows(i).Item("BSRCode"))
            sprBBSDetail_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("ChallanSrNo")), "", dtScheduleDDT_BBS.Rows(i).Item("ChallanSrNo"))
            sprBBSDetail_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(dtScheduleDDT_BBS.Rows(i).Item("Amount")), "", dtScheduleDDT_BBS.Rows(i).Item("Amount"))
        Next
Exit_Renamed:
        Exit Sub
' Logs the failure with the method name, reports it, and exits through Exit_Renamed.
Err_Renamed:
        ClsError.LogError("frmITR616 - FillScheduleDDT_BBS")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
#End Region
    ''' <summary>
    ''' The form is cleared before it is refilled, so values from a previous load do not mix with
    ''' the fresh database data.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        On Error GoTo Err_Renamed
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        ' The blue label shows the form was filled from computation; an error skips this update.
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmITR616 - PicFillFrmComputation_Click")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        ' This is a string comparison, not a date comparison. "2017-18" sorts before "2018-19" and
        ' continues; "2018-19" or "2019-20" shows the message and stops before anything is
        ' written.
        If txtAY.Text >= "2018-19" Then
            MsgBox("Return form For A.Y. 2018-19 is not notified." + vbNewLine _
                   + "We are providing the ITR Return Form temporarily " _
                   + "for A.Y. 2018-19 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Without a shared folder path, no file location can be built, so the save stops here.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        Dim strFile As String
        If cboFormType.Text = "Revised" Then
            strFile = DBPath + "\ITR\" + "ITR-6 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            strFile = DBPath + "\ITR\" + "ITR-6 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            strFile = DBPath + "\ITR\" + "ITR-6 " & intAssesseeNo & " " & strAY & "D"
        Else
            strFile = DBPath + "\ITR\" + "ITR-6 " & intAssesseeNo & " " & strAY
        End If
        Dim strFilePath As String
        strFilePath = DBPath + "\ITR"
        ' The ITR subfolder is created on first save.
        If FileIO.FileSystem.DirectoryExists(strFilePath) = False Then
            FileIO.FileSystem.CreateDirectory(strFilePath)
        End If
        ' Any earlier file with the same name is deleted, so GenerateXML starts from an empty
        ' file.
        If FileIO.FileSystem.FileExists(strFile) = True Then
            FileIO.FileSystem.DeleteFile(strFile)
        End If
        GenerateXML(strFile)
        ' The database copy is made only after the file is written, and it is stored under the
        ' "ITR616" key.
        If blnSaveinDB = True Then
            Dim objSaveXMLtoDB As New clsSaveXMLtoDB
            objSaveXMLtoDB.savefilestoDB("ITR616", strFile)
        End If
        ' The red label marks a completed save, replacing the blue "Filled From Computation"
        ' status.
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
    End Sub
    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        ' Validation is passed the argument 0.
        CheckXMLFileForValidation(0)
    End Sub

End Class
