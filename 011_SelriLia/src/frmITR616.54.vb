' Loads one assessee's saved holding-status details and nature-of-company answers into the form's
' grids, filtered by intAssesseeNo and strAY. The stored status is written to cboHoldingStatus
' first. That combo's text then decides which of the SubsidiaryCompany and HoldingStatus tables
' fill sprHoldingStatus_Sheet1, and in what layout. The first CompanyNatureAndBusiness row is then
' copied into sprNatureOFCompany_Sheet1 whatever the status is. Any runtime error goes to one
' handler that logs and reports it, leaving the grids with whatever was already written.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects intAssesseeNo and strAY to be set already, and sprNatureOFCompany_Sheet1 to have at
    ''' least seven rows, because it writes rows 0 to 6 there without adding any.
    ''' </summary>
    Private Sub FillHoldingStatus_NatureOfCompany()
        ' Any failure below, such as a failed query or an unknown column name, jumps to L1, and no
        ' later statement runs.
        On Error GoTo L1
        Dim dt As New DataTable
        ' strsql is reused for every query, so each step overwrites it; strAY is quoted as text
        ' while intAssesseeNo is appended as a number.
        strsql = "Select HoldingStatus From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        Dim strHoldingStatus As String = Connect.Getsqlvalue(strsql, Nothing).ToString
        ' The stored value "Other" is shown as "If any Other" and every other value is copied as
        ' is, so the branches below compare against the combo text, not the raw column.
        If strHoldingStatus = "Other" Then
            cboHoldingStatus.Text = "If any Other"
        Else
            cboHoldingStatus.Text = strHoldingStatus
        End If
        Dim i As Integer
        'Subsidiary Company holdings for holding company
        If cboHoldingStatus.Text = "Holding Company" Then
            strsql = "select * from SubsidiaryCompany  where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dt = Connect.GetTable(strsql)
            For i = 0 To dt.Rows.Count - 1
                ' Adds a row just before the last row is reached, so one blank row always follows
                ' the data; with RowCount 1, writing row 0 raises it to 2 and writing row 1 raises
                ' it to 3.
                If i >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                ' DBNull becomes an empty string, and the remaining columns follow the same rule.
                sprHoldingStatus_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("PAN")) = True, "", dt.Rows(i)("PAN"))
                sprHoldingStatus_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i)("HoldingName")) = True, "", dt.Rows(i)("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i)("HoldingAdd")) = True, "", dt.Rows(i)("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i)("City")) = True, "", dt.Rows(i)("City"))
                sprHoldingStatus_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i)("State")) = True, "", dt.Rows(i)("State"))
                sprHoldingStatus_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i)("Pin")) = True, "", dt.Rows(i)("Pin"))
                sprHoldingStatus_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dt.Rows(i)("ShareHeld")) = True, "", dt.Rows(i)("ShareHeld"))
            Next
        End If
        'subsidiar company
        If cboHoldingStatus.Text = "Subsidiary Company" Then
            ' Subsidiary Company uses the same columns and row growth, but its rows come from
            ' HoldingStatus.
            strsql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dt.Clear()
            dt = Connect.GetTable(strsql)
            For i = 0 To dt.Rows.Count - 1
                If i >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("PAN")) = True, "", dt.Rows(i)("PAN"))
                sprHoldingStatus_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i)("HoldingName")) = True, "", dt.Rows(i)("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i)("HoldingAdd")) = True, "", dt.Rows(i)("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i)("City")) = True, "", dt.Rows(i)("City"))
                sprHoldingStatus_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i)("State")) = True, "", dt.Rows(i)("State"))
                sprHoldingStatus_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i)("Pin")) = True, "", dt.Rows(i)("Pin"))
                sprHoldingStatus_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dt.Rows(i)("ShareHeld")) = True, "", dt.Rows(i)("ShareHeld"))
            Next
        End If
        ' These two statuses list both tables in one sheet: SubsidiaryCompany rows first, labelled
        ' Holding, then HoldingStatus rows, labelled Subsidiary, with country data in columns 8 to
        ' 10.
        If cboHoldingStatus.Text = "Both" Or cboHoldingStatus.Text = "If any Other" Then
            Dim intHoldCnt As Integer
            strsql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dt = Connect.GetTable(strsql)
            For i = 0 To dt.Rows.Count - 1
                If i >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(i, 0).Text = "Holding"
                sprHoldingStatus_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i)("PAN")) = True, "", dt.Rows(i)("PAN"))
                sprHoldingStatus_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i)("HoldingName")) = True, "", dt.Rows(i)("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i)("HoldingAdd")) = True, "", dt.Rows(i)("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i)("City")) = True, "", dt.Rows(i)("City"))
                sprHoldingStatus_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i)("State")) = True, "", dt.Rows(i)("State"))
                sprHoldingStatus_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i)("Pin")) = True, "", dt.Rows(i)("Pin"))
                sprHoldingStatus_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dt.Rows(i)("ShareHeld")) = True, "", dt.Rows(i)("ShareHeld"))
                sprHoldingStatus_Sheet1.Cells(i, 8).Text = dt.Rows(i)("CountryName").ToString
                sprHoldingStatus_Sheet1.Cells(i, 10).Text = dt.Rows(i)("ZipCode").ToString
                ' A country such as "India-91" puts the trimmed text after the first dash, "91",
                ' into column 9. A value without a dash, including an empty one, is replaced by
                ' "India-91", and column 9 keeps its old text.
                If sprHoldingStatus_Sheet1.Cells(i, 8).Text.Contains("-") Then
                    sprHoldingStatus_Sheet1.Cells(i, 9).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(i, 8).Text, "-")(1))
                Else
                    sprHoldingStatus_Sheet1.Cells(i, 8).Text = "India-91"
                End If
            Next
            ' After a For loop ends, i equals the row count, so subsidiary rows start right after
            ' the holding rows; 3 holding rows give intHoldCnt 3, and none gives 0.
            intHoldCnt = i
            strsql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dt.Clear()
            dt = Connect.GetTable(strsql)
            For i = 0 To dt.Rows.Count - 1
                ' Uses the same spare-row growth, tested against intHoldCnt because that is the
                ' row being written.
                If intHoldCnt >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 0).Text = "Subsidiary"
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 1).Text = IIf(IsDBNull(dt.Rows(i)("PAN")) = True, "", dt.Rows(i)("PAN"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 2).Text = IIf(IsDBNull(dt.Rows(i)("HoldingName")) = True, "", dt.Rows(i)("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 3).Text = IIf(IsDBNull(dt.Rows(i)("HoldingAdd")) = True, "", dt.Rows(i)("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 4).Text = IIf(IsDBNull(dt.Rows(i)("City")) = True, "", dt.Rows(i)("City"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 5).Text = IIf(IsDBNull(dt.Rows(i)("State")) = True, "", dt.Rows(i)("State"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 6).Text = IIf(IsDBNull(dt.Rows(i)("Pin")) = True, "", dt.Rows(i)("Pin"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 7).Text = IIf(IsDBNull(dt.Rows(i)("ShareHeld")) = True, "", dt.Rows(i)("ShareHeld"))
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 8).Text = dt.Rows(i)("CountryName").ToString
                sprHoldingStatus_Sheet1.Cells(intHoldCnt, 10).Text = dt.Rows(i)("ZipCode").ToString
                If sprHoldingStatus_Sheet1.Cells(intHoldCnt, 8).Text.Contains("-") Then
                    sprHoldingStatus_Sheet1.Cells(intHoldCnt, 9).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(intHoldCnt, 8).Text, "-")(1))
                Else
                    sprHoldingStatus_Sheet1.Cells(intHoldCnt, 8).Text = "India-91"
                End If
                ' The write position advances separately from i, which only indexes the query
                ' result.
                intHoldCnt = intHoldCnt + 1
            Next
        End If
        Dim dtNOC As New DataTable
        strsql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtNOC.Clear()
        dtNOC = Connect.GetTable(strsql)
        ' Only the first matching row is used; with no row, the nature-of-company cells keep their
        ' current text.
        If dtNOC.Rows.Count > 0 Then
            ' Rows 0 to 6 of column 1 take the seven flag columns in this order.
            sprNatureOFCompany_Sheet1.Cells(0, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsPublicSectorCpy")) = True, "", dtNOC.Rows(0)("IsPublicSectorCpy"))
            sprNatureOFCompany_Sheet1.Cells(1, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsCpyOwnedByRBI")) = True, "", dtNOC.Rows(0)("IsCpyOwnedByRBI"))
            sprNatureOFCompany_Sheet1.Cells(2, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsCpyNotLessThan40Per")) = True, "", dtNOC.Rows(0)("IsCpyNotLessThan40Per"))
            sprNatureOFCompany_Sheet1.Cells(3, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsPublicSectorCpy3")) = True, "", dtNOC.Rows(0)("IsPublicSectorCpy3"))
            sprNatureOFCompany_Sheet1.Cells(4, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsBankingCpy")) = True, "", dtNOC.Rows(0)("IsBankingCpy"))
            sprNatureOFCompany_Sheet1.Cells(5, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("IsRandDRegisteredCpy")) = True, "", dtNOC.Rows(0)("IsRandDRegisteredCpy"))
            sprNatureOFCompany_Sheet1.Cells(6, 1).Text = IIf(IsDBNull(dtNOC.Rows(0)("isNonBankingFinInst")) = True, "", dtNOC.Rows(0)("isNonBankingFinInst"))
        End If
L0:
        Exit Sub
L1:
        ' The log entry names the form and method, so the failure can be traced here.
        ClsError.LogError("frmITR616 - FillHoldingStatus_NatureOfCompany")
        ClsError.ReportErrors()
        ' Resume L0 clears the error state and leaves through the normal exit.
        Resume L0
    End Sub
End Class
