' Loads and saves one ITR-6 return on this form. FillScheduleDDT_BBS reads four tables for the
' current intAssesseeNo and strAY and writes them into four grids: the two header tables put one
' record per column, and the two payment tables put one record per row. The fill handler clears
' the form and refills it from the database. The save handler builds a file path from DBPath, the
' assessee, the AY and the return type, writes XML to it and can also store that file in the
' database. Every query and path depends on intAssesseeNo and strAY being set before these
' handlers run.
Imports System.IO
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Dim blnSaveReturn As Boolean
    ''' <summary>
    ''' Fills the dividend-tax grids and the BBS grids from DDTDetails, DDTPDetails, BBSDetails and
    ''' BBSPDetails. Cells that receive no record keep whatever text they already had, so callers
    ''' clear the grids first.
    ''' </summary>
    Private Sub FillScheduleDDT_BBS()
        Dim rsSch As New DataTable
        Dim intColCtr As Integer
        Dim idx As Integer

        ' Records start at column 4; columns 0 to 3 are never written here.
        intColCtr = 4

        'DISTRIBUTED DIVIDEND TAX

        strsql = "select * from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        rsSch = GetTable(strsql)
        For idx = 0 To rsSch.Rows.Count - 1
            ' Adds a column once the counter reaches the last column, so a spare column always
            ' follows the last record. Example: with 6 columns, counter 4 gives 4 < 5 and nothing
            ' is added; counter 5 gives 5 >= 5, and the count becomes 7.
            If intColCtr >= sprDDT_Sheet1.ColumnCount - 1 Then sprDDT_Sheet1.ColumnCount += 1
            ' IIf evaluates both branches. A DBNull field becomes an empty string; any other field
            ' is converted to text for the cell.
            sprDDT_Sheet1.Cells(0, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("DeclarationDate")), "", rsSch.Rows(idx).Item("DeclarationDate"))
            sprDDT_Sheet1.Cells(1, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("RateType")), "", rsSch.Rows(idx).Item("RateType"))
            sprDDT_Sheet1.Cells(2, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("InterimRate")), "", rsSch.Rows(idx).Item("InterimRate"))
            sprDDT_Sheet1.Cells(3, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("FinalRate")), "", rsSch.Rows(idx).Item("FinalRate"))
            sprDDT_Sheet1.Cells(4, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("Dividend_Amt")), "", rsSch.Rows(idx).Item("Dividend_Amt"))
            sprDDT_Sheet1.Cells(5, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("AdditionalTax")), "", rsSch.Rows(idx).Item("AdditionalTax"))
            sprDDT_Sheet1.Cells(6, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("SC")), "", rsSch.Rows(idx).Item("SC"))
            sprDDT_Sheet1.Cells(7, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("EduCess")), "", rsSch.Rows(idx).Item("EduCess"))
            sprDDT_Sheet1.Cells(8, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("TotalTaxpayable")), "", rsSch.Rows(idx).Item("TotalTaxpayable"))
            sprDDT_Sheet1.Cells(9, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("InterestPayable")), "", rsSch.Rows(idx).Item("InterestPayable"))
            sprDDT_Sheet1.Cells(10, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("Additional_TaxPlusInt")), "", rsSch.Rows(idx).Item("Additional_TaxPlusInt"))
            intColCtr = intColCtr + 1
        Next

        strsql = "select * from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        rsSch = GetTable(strsql)
        For idx = 0 To rsSch.Rows.Count - 1
            ' Same growth rule as for columns, applied to rows: when idx reaches the last row, one
            ' row is added so a blank row stays below the data.
            If idx >= sprDDTDetails_Sheet1.RowCount - 1 Then sprDDTDetails_Sheet1.RowCount += 1
            sprDDTDetails_Sheet1.Cells(idx, 0).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("SrNo")), "", rsSch.Rows(idx).Item("SrNo"))
            sprDDTDetails_Sheet1.Cells(idx, 1).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("DepositDate")), "", rsSch.Rows(idx).Item("DepositDate"))
            sprDDTDetails_Sheet1.Cells(idx, 2).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BankName")), "", rsSch.Rows(idx).Item("BankName"))
            sprDDTDetails_Sheet1.Cells(idx, 3).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BranchName")), "", rsSch.Rows(idx).Item("BranchName"))
            sprDDTDetails_Sheet1.Cells(idx, 4).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BSRCode")), "", rsSch.Rows(idx).Item("BSRCode"))
            sprDDTDetails_Sheet1.Cells(idx, 5).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("ChallanSrNo")), "", rsSch.Rows(idx).Item("ChallanSrNo"))
            ' The amount is assigned through Value rather than Text, so the cell receives the raw
            ' field value instead of a string. A null amount still becomes an empty string.
            sprDDTDetails_Sheet1.Cells(idx, 6).Value = IIf(IsDBNull(rsSch.Rows(idx).Item("Amount")), "", rsSch.Rows(idx).Item("Amount"))
        Next

        'BBS

        rsSch = New DataTable
        intColCtr = 4

        strsql = "select * from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        rsSch = GetTable(strsql)
        For idx = 0 To rsSch.Rows.Count - 1
            ' Column growth works exactly as it does for the dividend-tax grid.
            If intColCtr >= sprBBS_Sheet1.ColumnCount - 1 Then sprBBS_Sheet1.ColumnCount += 1
            sprBBS_Sheet1.Cells(0, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("DeclarationDate")), "", rsSch.Rows(idx).Item("DeclarationDate"))
            sprBBS_Sheet1.Cells(1, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("AmtConsideration")), "", rsSch.Rows(idx).Item("AmtConsideration"))
            sprBBS_Sheet1.Cells(2, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("AmtReceive")), "", rsSch.Rows(idx).Item("AmtReceive"))
            sprBBS_Sheet1.Cells(3, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("DisIncome")), "", rsSch.Rows(idx).Item("DisIncome"))
            sprBBS_Sheet1.Cells(4, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("AdditionIncome")), "", rsSch.Rows(idx).Item("AdditionIncome"))
            sprBBS_Sheet1.Cells(5, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("Surcharge")), "", rsSch.Rows(idx).Item("Surcharge"))
            sprBBS_Sheet1.Cells(6, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("EduCess")), "", rsSch.Rows(idx).Item("EduCess"))
            sprBBS_Sheet1.Cells(7, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("TotalTaxpayable")), "", rsSch.Rows(idx).Item("TotalTaxpayable"))
            sprBBS_Sheet1.Cells(8, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("InterestPayable")), "", rsSch.Rows(idx).Item("InterestPayable"))
            sprBBS_Sheet1.Cells(9, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("Additional_TaxPlusInt")), "", rsSch.Rows(idx).Item("Additional_TaxPlusInt"))
            sprBBS_Sheet1.Cells(10, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("TaxPlusInterest")), "", rsSch.Rows(idx).Item("TaxPlusInterest"))
            sprBBS_Sheet1.Cells(11, intColCtr).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("NetPayable")), "", rsSch.Rows(idx).Item("NetPayable"))
            intColCtr = intColCtr + 1
        Next

        strsql = "select * from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        rsSch = GetTable(strsql)
        For idx = 0 To rsSch.Rows.Count - 1
            ' Row growth works exactly as it does for the dividend-tax payment grid.
            If idx >= sprBBSDetail_Sheet1.RowCount - 1 Then sprBBSDetail_Sheet1.RowCount += 1
            sprBBSDetail_Sheet1.Cells(idx, 0).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("SrNo")), "", rsSch.Rows(idx).Item("SrNo"))
            sprBBSDetail_Sheet1.Cells(idx, 1).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("DepositDate")), "", rsSch.Rows(idx).Item("DepositDate"))
            sprBBSDetail_Sheet1.Cells(idx, 2).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BankName")), "", rsSch.Rows(idx).Item("BankName"))
            sprBBSDetail_Sheet1.Cells(idx, 3).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BranchName")), "", rsSch.Rows(idx).Item("BranchName"))
            sprBBSDetail_Sheet1.Cells(idx, 4).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("BSRCode")), "", rsSch.Rows(idx).Item("BSRCode"))
            sprBBSDetail_Sheet1.Cells(idx, 5).Text = IIf(IsDBNull(rsSch.Rows(idx).Item("ChallanSrNo")), "", rsSch.Rows(idx).Item("ChallanSrNo"))
            sprBBSDetail_Sheet1.Cells(idx, 6).Value = IIf(IsDBNull(rsSch.Rows(idx).Item("Amount")), "", rsSch.Rows(idx).Item("Amount"))
        Next
    End Sub

    ''' <summary>
    ''' Clearing comes before filling so values from an earlier fill cannot survive into the new
    ''' one. The cursor goes back to default only if both calls return normally.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub
    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        Dim strpath As String
        ' This is a string comparison. "2018-19" is less than "2019-20", while "2019-20" and
        ' "2020-21" are greater or equal, so saving stops for those years.
        If txtAY.Text >= "2019-20" Then
            MsgBox("Return form For A.Y. 2019-20 is not notified." & vbCrLf &
                   "We are providing the ITR Return Form temporarily for A.Y. 2018-19 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Stops before any path is built when no shared folder is configured.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        ' The suffix attaches straight to the AY with no separator, and the path has no extension.
        ' Example: assessee 15, AY "2018-19", Revised gives DBPath\ITR\ITR-6 15 2018-19R. Any
        ' other return type gets no suffix.
        If cboReturnType.Text = "Revised" Then
            strpath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strpath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "T"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strpath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "D"
        Else
            strpath = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        End If

        Dim strfolderPath As String = DBPath & "\ITR"
        ' The ITR subfolder is created on first save so the file write has a folder to go into.
        If FileIO.FileSystem.DirectoryExists(strfolderPath) = False Then
            FileIO.FileSystem.CreateDirectory(strfolderPath)
        End If
        ' Deletes an earlier file at the same path so GenerateXML starts from nothing. Saving the
        ' same return type again replaces the earlier file.
        If FileIO.FileSystem.FileExists(strpath) Then
            FileIO.FileSystem.DeleteFile(strpath)
        End If
        GenerateXML(strpath)
        ' The database copy happens only after GenerateXML, because savefilestoDB receives the
        ' path of the file just written.
        If blnSaveinDB Then
            Dim db As New clsSaveXMLtoDB
            db.savefilestoDB("ITR6", strpath)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
    End Sub
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub
End Class
