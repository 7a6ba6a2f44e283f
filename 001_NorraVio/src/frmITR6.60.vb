' Fills the holding-status grid and the nature-of-company grid on the form from database rows for
' the current assessee number and assessment year. The stored holding status is read first and
' written into cboHoldingStatus. The combo's text then decides which tables are loaded:
' SubsidiaryCompany, HoldingStatus, or both one after the other. The last step copies one
' CompanyNatureAndBusiness row into a fixed column of the second grid. All queries go through the
' class-level strsql field and use the shared intAssesseeNo and strAY values.
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillHoldingStatus_NatureOfCompany()
        Dim dt As New DataTable
        ' The assessee number is placed in the SQL as a bare number. strAY goes through
        ' MySqlHelper.EscapeString, so a quote inside it cannot end the string literal.
        strsql = "Select HoldingStatus From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "'"
        Dim strHoldingSta As String = Getsqlvalue(strsql, Nothing).ToString
        ' A stored "Other" is shown as the combo item "If any Other". Every branch below tests the
        ' combo text rather than the stored value, so this mapping is what sends "Other" into the
        ' combined load further down.
        If strHoldingSta = "Other" Then
            cboHoldingStatus.Text = "If any Other"
        Else
            cboHoldingStatus.Text = strHoldingSta
        End If
        Dim k As Integer
        If cboHoldingStatus.Text = "Holding Company" Then
            strsql = "select * from SubsidiaryCompany " & _
                    " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "' "
            dt = GetTable(strsql)
            For k = 0 To dt.Rows.Count - 1
                ' The grid grows whenever k reaches its last row, so a spare empty row always
                ' trails the data. For example, with RowCount 3 and k = 2, the test 2 < 2 fails
                ' and RowCount becomes 4.
                If Not k < sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                ' A DBNull column becomes empty text. In this branch columns 0 and 8 to 10 are not
                ' written.
                sprHoldingStatus_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("PAN")), "", dt.Rows(k).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingName")), "", dt.Rows(k).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingAdd")), "", dt.Rows(k).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dt.Rows(k).Item("City")), "", dt.Rows(k).Item("City"))
                sprHoldingStatus_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dt.Rows(k).Item("State")), "", dt.Rows(k).Item("State"))
                sprHoldingStatus_Sheet1.Cells(k, 6).Text = IIf(IsDBNull(dt.Rows(k).Item("Pin")), "", dt.Rows(k).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(k, 7).Text = IIf(IsDBNull(dt.Rows(k).Item("ShareHeld")), "", dt.Rows(k).Item("ShareHeld"))
            Next
        End If
        ' The combo holds one text, so at most one of these status checks matches. Writing starts
        ' at row 0 over whatever the grid already shows. Rows beyond the loaded data are not
        ' cleared.
        If cboHoldingStatus.Text = "Subsidiary Company" Then
            strsql = "select * from HoldingStatus" & _
                    " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "' "
            dt.Clear()
            dt = GetTable(strsql)
            For k = 0 To dt.Rows.Count - 1
                If Not k < sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("PAN")), "", dt.Rows(k).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingName")), "", dt.Rows(k).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingAdd")), "", dt.Rows(k).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dt.Rows(k).Item("City")), "", dt.Rows(k).Item("City"))
                sprHoldingStatus_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dt.Rows(k).Item("State")), "", dt.Rows(k).Item("State"))
                sprHoldingStatus_Sheet1.Cells(k, 6).Text = IIf(IsDBNull(dt.Rows(k).Item("Pin")), "", dt.Rows(k).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(k, 7).Text = IIf(IsDBNull(dt.Rows(k).Item("ShareHeld")), "", dt.Rows(k).Item("ShareHeld"))
            Next
        End If
        ' SubsidiaryCompany rows go first and are tagged "Holding" in column 0. HoldingStatus rows
        ' are then appended below them and tagged "Subsidiary".
        If cboHoldingStatus.Text = "Both" Or cboHoldingStatus.Text = "If any Other" Then
            Dim k1 As Integer
            strsql = "select * from SubsidiaryCompany" & _
                   " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "' "
            dt = GetTable(strsql)
            For k = 0 To dt.Rows.Count - 1
                If Not k < sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(k, 0).Text = "Holding"
                sprHoldingStatus_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("PAN")), "", dt.Rows(k).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingName")), "", dt.Rows(k).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingAdd")), "", dt.Rows(k).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dt.Rows(k).Item("City")), "", dt.Rows(k).Item("City"))
                sprHoldingStatus_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dt.Rows(k).Item("State")), "", dt.Rows(k).Item("State"))
                sprHoldingStatus_Sheet1.Cells(k, 6).Text = IIf(IsDBNull(dt.Rows(k).Item("Pin")), "", dt.Rows(k).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(k, 7).Text = IIf(IsDBNull(dt.Rows(k).Item("ShareHeld")), "", dt.Rows(k).Item("ShareHeld"))
                ' CountryName and ZipCode are read with ToString, so a DBNull value gives empty
                ' text. Empty text has no dash and falls to the "India-91" default below.
                sprHoldingStatus_Sheet1.Cells(k, 8).Text = dt.Rows(k).Item("CountryName").ToString
                sprHoldingStatus_Sheet1.Cells(k, 10).Text = dt.Rows(k).Item("ZipCode").ToString
                ' The text after the first dash goes into column 9, so "India-91" gives "91". When
                ' there is no dash, only column 8 is replaced and column 9 is left as it was.
                If sprHoldingStatus_Sheet1.Cells(k, 8).Text.Contains("-") Then
                    sprHoldingStatus_Sheet1.Cells(k, 9).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(k, 8).Text, "-")(1))
                Else
                    sprHoldingStatus_Sheet1.Cells(k, 8).Text = "India-91"
                End If
            Next
            ' After a completed For loop, k holds dt.Rows.Count. If 3 rows were written, k1
            ' becomes 3, the first free grid row. If no rows were returned, k stays 0 and the
            ' second block starts at the top.
            k1 = k
            strsql = "select * from HoldingStatus" & _
                   " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "' "
            dt.Clear()
            dt = GetTable(strsql)

            For k = 0 To dt.Rows.Count - 1
                ' The growth test uses k1 here because k indexes the source table, while k1
                ' indexes the grid row being written.
                If Not k1 < sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                sprHoldingStatus_Sheet1.Cells(k1, 0).Text = "Subsidiary"
                sprHoldingStatus_Sheet1.Cells(k1, 1).Text = IIf(IsDBNull(dt.Rows(k).Item("PAN")), "", dt.Rows(k).Item("PAN"))
                sprHoldingStatus_Sheet1.Cells(k1, 2).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingName")), "", dt.Rows(k).Item("HoldingName"))
                sprHoldingStatus_Sheet1.Cells(k1, 3).Text = IIf(IsDBNull(dt.Rows(k).Item("HoldingAdd")), "", dt.Rows(k).Item("HoldingAdd"))
                sprHoldingStatus_Sheet1.Cells(k1, 4).Text = IIf(IsDBNull(dt.Rows(k).Item("City")), "", dt.Rows(k).Item("City"))
                sprHoldingStatus_Sheet1.Cells(k1, 5).Text = IIf(IsDBNull(dt.Rows(k).Item("State")), "", dt.Rows(k).Item("State"))
                sprHoldingStatus_Sheet1.Cells(k1, 6).Text = IIf(IsDBNull(dt.Rows(k).Item("Pin")), "", dt.Rows(k).Item("Pin"))
                sprHoldingStatus_Sheet1.Cells(k1, 7).Text = IIf(IsDBNull(dt.Rows(k).Item("ShareHeld")), "", dt.Rows(k).Item("ShareHeld"))
                sprHoldingStatus_Sheet1.Cells(k1, 8).Text = dt.Rows(k).Item("CountryName").ToString
                sprHoldingStatus_Sheet1.Cells(k1, 10).Text = dt.Rows(k).Item("ZipCode").ToString
                If sprHoldingStatus_Sheet1.Cells(k1, 8).Text.Contains("-") Then
                    sprHoldingStatus_Sheet1.Cells(k1, 9).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(k1, 8).Text, "-")(1))
                Else
                    sprHoldingStatus_Sheet1.Cells(k1, 8).Text = "India-91"
                End If
                ' k1 must advance by hand, since the For loop moves only k.
                k1 = k1 + 1
            Next
        End If
        dt = New DataTable
        strsql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "'"
        dt.Clear()
        dt = GetTable(strsql)
        ' Only the first returned row is used. When there is none, the nature-of-company grid
        ' keeps its previous contents.
        If dt.Rows.Count > 0 Then
            ' Grid rows 0 through 6 of column 1 each take one fixed flag column, in this order. A
            ' DBNull flag becomes empty text.
            sprNatureOFCompany_Sheet1.Cells(0, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsPublicSectorCpy")), "", dt.Rows(0).Item("IsPublicSectorCpy"))
            sprNatureOFCompany_Sheet1.Cells(1, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsCpyOwnedByRBI")), "", dt.Rows(0).Item("IsCpyOwnedByRBI"))
            sprNatureOFCompany_Sheet1.Cells(2, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsCpyNotLessThan40Per")), "", dt.Rows(0).Item("IsCpyNotLessThan40Per"))
            sprNatureOFCompany_Sheet1.Cells(3, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsPublicSectorCpy3")), "", dt.Rows(0).Item("IsPublicSectorCpy3"))
            sprNatureOFCompany_Sheet1.Cells(4, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsBankingCpy")), "", dt.Rows(0).Item("IsBankingCpy"))
            sprNatureOFCompany_Sheet1.Cells(5, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("IsRandDRegisteredCpy")), "", dt.Rows(0).Item("IsRandDRegisteredCpy"))
            sprNatureOFCompany_Sheet1.Cells(6, 1).Text = IIf(IsDBNull(dt.Rows(0).Item("isNonBankingFinInst")), "", dt.Rows(0).Item("isNonBankingFinInst"))
        End If
    End Sub
End Class
