' Loads a company assessee's holding and subsidiary details and its nature-of-company answers from
' the database into two spread sheets on the form, for the assessee number and assessment year
' held in intAssesseeNo and strAY. The stored holding status is first copied into
' cboHoldingStatus, and that combo text then decides which tables are read and how their rows are
' laid out in sprHoldingStatus_Sheet1. The nature-of-company answers come from a single record and
' are written into fixed rows of sprNatureOFCompany_Sheet1. Every query goes through the shared
' strsql string, and any error is logged and reported before the method exits, leaving whatever
' was already filled.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillHoldingStatus_NatureOfCompany()
        ' Any runtime error in the method jumps to Err_Renamed, so a failing query or a missing
        ' column stops the fill part way instead of raising to the caller.
        On Error GoTo Err_Renamed
        Dim dtHoldingStatusAOP As New DataTable
        strsql = "Select HoldingStatus From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' IIf evaluates both of its arguments, so Getsqlvalue runs the same query twice; a
        ' database null, or no row, becomes an empty status.
        Dim strHoldingStatus As String = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
        ' A stored value of "Other" is shown as "If any Other", and that combo text is what sends
        ' the method into the combined branch further down.
        If strHoldingStatus = "Other" Then
            cboHoldingStatus.Text = "If any Other"
        Else
            cboHoldingStatus.Text = strHoldingStatus
        End If

        ' For a holding company the rows come from the SubsidiaryCompany table; column 0 is not
        ' written in this branch or the Subsidiary branch.
        If cboHoldingStatus.Text = "Holding Company" Then  'For Holding
            strsql = "select * from SubsidiaryCompany  where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtHoldingStatusAOP = GetTable(strsql)

            For HS1 As Integer = 0 To dtHoldingStatusAOP.Rows.Count - 1
                ' Growing by one row per pass keeps the sheet ahead of the index being written;
                ' with 3 rows, writing index 2 makes it 4 rows, leaving a spare empty row at the
                ' end.
                If HS1 >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                    sprHoldingStatus_Sheet1.RowCount += 1
                End If
                ' Each database null is shown as an empty cell; columns 1 to 7 take PAN, name,
                ' address, city, state, pin and share held in that order.
                sprHoldingStatus_Sheet1.Cells(HS1, 1).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("PAN")), "", dtHoldingStatusAOP.Rows(HS1).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(HS1, 2).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingName")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(HS1, 3).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(HS1, 4).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("City")), "", dtHoldingStatusAOP.Rows(HS1).Item("City"))
                sprHoldingStatus_Sheet1.Cells(HS1, 5).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("State")), "", dtHoldingStatusAOP.Rows(HS1).Item("State"))
                sprHoldingStatus_Sheet1.Cells(HS1, 6).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("Pin")), "", dtHoldingStatusAOP.Rows(HS1).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(HS1, 7).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld")), "", dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld"))
            Next
        End If
        ' For a subsidiary company the rows come from the HoldingStatus table and use the same
        ' column layout as the holding branch.
        If cboHoldingStatus.Text = "Subsidiary Company" Then 'For Subsidiary
            strsql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtHoldingStatusAOP.Clear()
            dtHoldingStatusAOP = GetTable(strsql)

            For HS1 As Integer = 0 To dtHoldingStatusAOP.Rows.Count - 1
                If HS1 >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                    sprHoldingStatus_Sheet1.RowCount += 1
                End If
                sprHoldingStatus_Sheet1.Cells(HS1, 1).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("PAN")), "", dtHoldingStatusAOP.Rows(HS1).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(HS1, 2).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingName")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(HS1, 3).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(HS1, 4).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("City")), "", dtHoldingStatusAOP.Rows(HS1).Item("City"))
                sprHoldingStatus_Sheet1.Cells(HS1, 5).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("State")), "", dtHoldingStatusAOP.Rows(HS1).Item("State"))
                sprHoldingStatus_Sheet1.Cells(HS1, 6).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("Pin")), "", dtHoldingStatusAOP.Rows(HS1).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(HS1, 7).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld")), "", dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld"))
            Next
        End If
        ' The combined case stacks both tables in one sheet: SubsidiaryCompany rows first,
        ' labelled in column 0, then HoldingStatus rows directly after them.
        If cboHoldingStatus.Text = "Both" Or cboHoldingStatus.Text = "If any Other" Then
            'Fist for From SubsidiaryCompany table
            strsql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtHoldingStatusAOP = GetTable(strsql)
            Dim HS As Integer
            Dim HS1 As Integer
            ' HS1 is declared outside the loop so its final value can still be read once the loop
            ' ends.
            For HS1 = 0 To dtHoldingStatusAOP.Rows.Count - 1
                If HS1 >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                    sprHoldingStatus_Sheet1.RowCount += 1
                End If
                ' Only the combined case writes column 0, since the two sources share one sheet
                ' and need a label to tell their rows apart.
                sprHoldingStatus_Sheet1.Cells(HS1, 0).Text = "Holding"
                sprHoldingStatus_Sheet1.Cells(HS1, 1).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("PAN")), "", dtHoldingStatusAOP.Rows(HS1).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(HS1, 2).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingName")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(HS1, 3).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(HS1, 4).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("City")), "", dtHoldingStatusAOP.Rows(HS1).Item("City"))
                sprHoldingStatus_Sheet1.Cells(HS1, 5).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("State")), "", dtHoldingStatusAOP.Rows(HS1).Item("State"))
                sprHoldingStatus_Sheet1.Cells(HS1, 6).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("Pin")), "", dtHoldingStatusAOP.Rows(HS1).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(HS1, 7).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld")), "", dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld"))
            Next
            ' After a For loop, the counter holds one past its last value, so HS becomes the
            ' number of rows already written; with 3 rows it is 3, and with none the loop is
            ' skipped and HS stays 0.
            HS = HS1


            'and lelse for HoldingStatus
            strsql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtHoldingStatusAOP.Clear()
            dtHoldingStatusAOP = GetTable(strsql)
            ' HS1 now indexes the HoldingStatus rows, while HS tracks the sheet row, which starts
            ' after the rows written by the first table.
            For HS1 = 0 To dtHoldingStatusAOP.Rows.Count - 1
                ' The growth check uses HS, not HS1, because the sheet row is the index that must
                ' stay in range.
                If HS >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                    sprHoldingStatus_Sheet1.RowCount += 1
                End If
                sprHoldingStatus_Sheet1.Cells(HS, 0).Text = "Subsidiary"
                sprHoldingStatus_Sheet1.Cells(HS, 1).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("PAN")), "", dtHoldingStatusAOP.Rows(HS1).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(HS, 2).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingName")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(HS, 3).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd")), "", dtHoldingStatusAOP.Rows(HS1).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(HS, 4).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("City")), "", dtHoldingStatusAOP.Rows(HS1).Item("City"))
                sprHoldingStatus_Sheet1.Cells(HS, 5).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("State")), "", dtHoldingStatusAOP.Rows(HS1).Item("State"))
                sprHoldingStatus_Sheet1.Cells(HS, 6).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("Pin")), "", dtHoldingStatusAOP.Rows(HS1).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(HS, 7).Text = IIf(IsDBNull(dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld")), "", dtHoldingStatusAOP.Rows(HS1).Item("ShareHeld"))
                ' HS moves on by one per data row, so the second table's rows follow the first
                ' with no gap.
                HS += 1
            Next
        End If

        Dim dtNatureOFCompany As New DataTable
        strsql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtNatureOFCompany.Clear()
        dtNatureOFCompany = GetTable(strsql)
        ' Only the first record is read; when the assessee has none for the year, the
        ' nature-of-company sheet is left unchanged.
        If dtNatureOFCompany.Rows.Count > 0 Then
            ' Each answer goes to a fixed sheet row in column 1: public sector, RBI owned, 40
            ' percent holding, public sector 3, banking, R and D registered and non-banking
            ' financial institution, in rows 0 to 6.
            sprNatureOFCompany_Sheet1.Cells(0, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsPublicSectorCpy")), "", dtNatureOFCompany.Rows(0).Item("IsPublicSectorCpy"))
            sprNatureOFCompany_Sheet1.Cells(1, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsCpyOwnedByRBI")), "", dtNatureOFCompany.Rows(0).Item("IsCpyOwnedByRBI"))
            sprNatureOFCompany_Sheet1.Cells(2, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsCpyNotLessThan40Per")), "", dtNatureOFCompany.Rows(0).Item("IsCpyNotLessThan40Per"))
            sprNatureOFCompany_Sheet1.Cells(3, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsPublicSectorCpy3")), "", dtNatureOFCompany.Rows(0).Item("IsPublicSectorCpy3"))
            sprNatureOFCompany_Sheet1.Cells(4, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsBankingCpy")), "", dtNatureOFCompany.Rows(0).Item("IsBankingCpy"))
            sprNatureOFCompany_Sheet1.Cells(5, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("IsRandDRegisteredCpy")), "", dtNatureOFCompany.Rows(0).Item("IsRandDRegisteredCpy"))
            sprNatureOFCompany_Sheet1.Cells(6, 1).Text = IIf(IsDBNull(dtNatureOFCompany.Rows(0).Item("isNonBankingFinInst")), "", dtNatureOFCompany.Rows(0).Item("isNonBankingFinInst"))
        End If

Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' The log entry names the form and method so the failure can be traced; ReportErrors then
        ' shows it.
        ClsError.LogError("frmITR6 - FillHoldingStatus_NatureOfCompany")
        ClsError.ReportErrors()
        ' Resuming at Exit_Renamed clears the error state and ends the method without undoing
        ' cells already written.
        Resume Exit_Renamed
    End Sub

End Class
