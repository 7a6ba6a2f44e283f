' Loads saved schedule records into four grids of the ITR-6 form and handles the form's fill, save
' and validate picture buttons. Each query is keyed by the shared intAssesseeNo and strAY values,
' and the SQL text passes through the shared strsql. The two summary grids place one record per
' column, and the two payment grids place one record per row. Saving is refused for A.Y. 2020-21
' onward and when DBPath is empty. Otherwise it builds a file path from the return type, writes
' XML to it through GenerateXML, and may also store that file in the database when blnSaveinDB is
' set.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading.Thread
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Microsoft.Office.Interop

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True by the save handler before any of its checks, so it stays True even when the save
    ''' is refused.
    ''' </summary>
    Dim blnSaveReturn As Boolean

#Region "Fill Schedule BBS and DDT"
    ''' <summary>
    ''' Reads DDTDetails, DDTPDetails, BBSDetails and BBSPDetails in that order, and copies each
    ''' record into its grid with DBNull shown as an empty cell.
    ''' </summary>
    Private Sub FillScheduleDDT_BBS()
        Dim dt As New DataTable
        Dim i As Integer
        ' Summary records start at column 4, so columns 0 to 3 are never written by this fill.
        Dim m As Integer = 4
        ' Single quotes in strAY are doubled so they cannot end the SQL literal; the assessee
        ' number is placed in the text unquoted.
        strsql = "select * from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Adds a column whenever m reaches the last one, which keeps one spare empty column
            ' after the data. For example, with 5 columns and m=4, the count becomes 6, column 4
            ' is filled and column 5 stays empty.
            If m >= sprDDT_Sheet1.ColumnCount - 1 Then sprDDT_Sheet1.ColumnCount += 1
            ' IIf evaluates both branches before choosing, and a DBNull field becomes "".
            sprDDT_Sheet1.Cells(0, m).Text = IIf(IsDBNull(dt.Rows(i).Item("DeclarationDate")), "", dt.Rows(i).Item("DeclarationDate"))
            sprDDT_Sheet1.Cells(1, m).Text = IIf(IsDBNull(dt.Rows(i).Item("RateType")), "", dt.Rows(i).Item("RateType"))
            sprDDT_Sheet1.Cells(2, m).Text = IIf(IsDBNull(dt.Rows(i).Item("InterimRate")), "", dt.Rows(i).Item("InterimRate"))
            sprDDT_Sheet1.Cells(3, m).Text = IIf(IsDBNull(dt.Rows(i).Item("FinalRate")), "", dt.Rows(i).Item("FinalRate"))
            sprDDT_Sheet1.Cells(4, m).Text = IIf(IsDBNull(dt.Rows(i).Item("Dividend_Amt")), "", dt.Rows(i).Item("Dividend_Amt"))
            sprDDT_Sheet1.Cells(5, m).Text = IIf(IsDBNull(dt.Rows(i).Item("AdditionalTax")), "", dt.Rows(i).Item("AdditionalTax"))
            sprDDT_Sheet1.Cells(6, m).Text = IIf(IsDBNull(dt.Rows(i).Item("SC")), "", dt.Rows(i).Item("SC"))
            sprDDT_Sheet1.Cells(7, m).Text = IIf(IsDBNull(dt.Rows(i).Item("EduCess")), "", dt.Rows(i).Item("EduCess"))
            sprDDT_Sheet1.Cells(8, m).Text = IIf(IsDBNull(dt.Rows(i).Item("TotalTaxpayable")), "", dt.Rows(i).Item("TotalTaxpayable"))
            sprDDT_Sheet1.Cells(9, m).Text = IIf(IsDBNull(dt.Rows(i).Item("InterestPayable")), "", dt.Rows(i).Item("InterestPayable"))
            sprDDT_Sheet1.Cells(10, m).Text = IIf(IsDBNull(dt.Rows(i).Item("Additional_TaxPlusInt")), "", dt.Rows(i).Item("Additional_TaxPlusInt"))
            m += 1
        Next

        ' The payment grid gets one row per record, starting at row 0.
        strsql = "select * from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Same growth rule as the columns above: a blank last row is always left below the
            ' data.
            If i >= sprDDTDetails_Sheet1.RowCount - 1 Then sprDDTDetails_Sheet1.RowCount += 1
            sprDDTDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("SrNo")), "", dt.Rows(i).Item("SrNo"))
            sprDDTDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DepositDate")), "", dt.Rows(i).Item("DepositDate"))
            sprDDTDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("BankName")), "", dt.Rows(i).Item("BankName"))
            sprDDTDetails_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("BranchName")), "", dt.Rows(i).Item("BranchName"))
            sprDDTDetails_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("BSRCode")), "", dt.Rows(i).Item("BSRCode"))
            sprDDTDetails_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("ChallanSrNo")), "", dt.Rows(i).Item("ChallanSrNo"))
            ' Amount is set through Value rather than Text, so a null amount stores the empty
            ' string as the cell value.
            sprDDTDetails_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(dt.Rows(i).Item("Amount")), "", dt.Rows(i).Item("Amount"))
        Next

        dt = New DataTable
        ' Resets the column index so the BBS summary also starts at column 4.
        m = 4
        strsql = "select * from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If m >= sprBBS_Sheet1.ColumnCount - 1 Then sprBBS_Sheet1.ColumnCount += 1
            sprBBS_Sheet1.Cells(0, m).Text = IIf(IsDBNull(dt.Rows(i).Item("DeclarationDate")), "", dt.Rows(i).Item("DeclarationDate"))
            sprBBS_Sheet1.Cells(1, m).Text = IIf(IsDBNull(dt.Rows(i).Item("AmtConsideration")), "", dt.Rows(i).Item("AmtConsideration"))
            sprBBS_Sheet1.Cells(2, m).Text = IIf(IsDBNull(dt.Rows(i).Item("AmtReceive")), "", dt.Rows(i).Item("AmtReceive"))
            sprBBS_Sheet1.Cells(3, m).Text = IIf(IsDBNull(dt.Rows(i).Item("DisIncome")), "", dt.Rows(i).Item("DisIncome"))
            sprBBS_Sheet1.Cells(4, m).Text = IIf(IsDBNull(dt.Rows(i).Item("AdditionIncome")), "", dt.Rows(i).Item("AdditionIncome"))
            sprBBS_Sheet1.Cells(5, m).Text = IIf(IsDBNull(dt.Rows(i).Item("Surcharge")), "", dt.Rows(i).Item("Surcharge"))
            sprBBS_Sheet1.Cells(6, m).Text = IIf(IsDBNull(dt.Rows(i).Item("EduCess")), "", dt.Rows(i).Item("EduCess"))
            sprBBS_Sheet1.Cells(7, m).Text = IIf(IsDBNull(dt.Rows(i).Item("TotalTaxpayable")), "", dt.Rows(i).Item("TotalTaxpayable"))
            sprBBS_Sheet1.Cells(8, m).Text = IIf(IsDBNull(dt.Rows(i).Item("InterestPayable")), "", dt.Rows(i).Item("InterestPayable"))
            sprBBS_Sheet1.Cells(9, m).Text = IIf(IsDBNull(dt.Rows(i).Item("Additional_TaxPlusInt")), "", dt.Rows(i).Item("Additional_TaxPlusInt"))
            sprBBS_Sheet1.Cells(10, m).Text = IIf(IsDBNull(dt.Rows(i).Item("TaxPlusInterest")), "", dt.Rows(i).Item("TaxPlusInterest"))
            sprBBS_Sheet1.Cells(11, m).Text = IIf(IsDBNull(dt.Rows(i).Item("NetPayable")), "", dt.Rows(i).Item("NetPayable"))
            m += 1
        Next
        ' BBS payment records follow the same row layout and growth rule as the DDT payments.
        strsql = "select * from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' "
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprBBSDetail_Sheet1.RowCount - 1 Then sprBBSDetail_Sheet1.RowCount += 1
            sprBBSDetail_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("SrNo")), "", dt.Rows(i).Item("SrNo"))
            sprBBSDetail_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DepositDate")), "", dt.Rows(i).Item("DepositDate"))
            sprBBSDetail_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("BankName")), "", dt.Rows(i).Item("BankName"))
            sprBBSDetail_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("BranchName")), "", dt.Rows(i).Item("BranchName"))
            sprBBSDetail_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("BSRCode")), "", dt.Rows(i).Item("BSRCode"))
            sprBBSDetail_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("ChallanSrNo")), "", dt.Rows(i).Item("ChallanSrNo"))
            sprBBSDetail_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(dt.Rows(i).Item("Amount")), "", dt.Rows(i).Item("Amount"))
        Next
    End Sub

#End Region
    ''' <summary>
    ''' Clears the form before filling it so values from an earlier fill are not left behind, then
    ''' labels the form as filled from computation.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        Cursor = Cursors.WaitCursor
        Call ClearForm()
        Call FillFromDataBase()
        Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub

    Private Sub PicSave_Click(sender As Object, e As EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        ' This is a string comparison: "2019-20" sorts below "2020-21" and goes on to save, while
        ' "2021-22" stops here.
        If txtAY.Text >= "2020-21" Then
            MsgBox("Return form For A.Y. 2020-21 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2019-20 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Return
        End If
        ' Without a shared folder path there is nowhere to write the file, so the save stops.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        Dim strFilePath As String

        ' The return type adds a suffix letter to the file name. For example, assessee 12, strAY
        ' "2019-20" and "Revised" give DBPath\ITR\ITR-6 12 2019-20R, with no extension. Any other
        ' type gets no suffix.
        If cboReturnType.Text = "Revised" Then
            strFilePath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFilePath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "T"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFilePath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "D"
        Else
            strFilePath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        End If
        Dim strPath As String = DBPath & "\ITR"
        ' Creates the ITR folder on first save so that writing the file does not fail.
        If Not My.Computer.FileSystem.DirectoryExists(strPath) Then My.Computer.FileSystem.CreateDirectory(strPath)
        ' Removes an earlier file with the same name so GenerateXML starts from nothing.
        If My.Computer.FileSystem.FileExists(strFilePath) Then My.Computer.FileSystem.DeleteFile(strFilePath)

        Call GenerateXML(strFilePath)

        ' The file on disk is written first and then passed by path under the "ITR6" key, so
        ' GenerateXML must finish before this step.
        If blnSaveinDB Then
            Dim objSaveinDB As New clsSaveXMLtoDB
            objSaveinDB.savefilestoDB("ITR6", strFilePath)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Runs the XML check with argument 0 and does not save anything.
    ''' </summary>
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub

End Class
