' Fills two spreadsheet schedules of institution records for one assessee and assessment year, and
' lets three other sheets grow as the user moves past their end. LoadIE runs the same filter
' against two tables and copies each fetched record into the row with the same index on the
' matching sheet, in column order. It builds queries in the class member StrSql, filters on
' intAssesseeNo and fetches rows through GetTable. The three Advance handlers share one pattern:
' they insert an empty row directly after the last non-empty row.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Address and objective columns are written as Text, while the amount columns from index 8
    ''' onward are assigned through Value, so each cell's type on the sheet decides how those
    ''' strings are shown. Rows are only ever added here, never removed.
    ''' </summary>
    Private Sub LoadIE(ByVal strIEAY As String)
        Dim rowCount As Integer
        ' The year is escaped with the MySQL helper before it is quoted into the query string.
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strIEAY.ToString) & "'"
        Dim dt As DataTable = GetTable(StrSql)
        For rowCount = 0 To dt.Rows.Count - 1
            ' Grows the sheet by one row each time the records run past its current size. For
            ' three records on a one-row sheet, the row count becomes 2 at index 1 and 3 at index
            ' 2.
            If rowCount >= sprSchduleIE3_Sheet1.RowCount Then
                sprSchduleIE3_Sheet1.RowCount += 1
            End If
            sprSchduleIE3_Sheet1.Cells(rowCount, 0).Text = dt.Rows(rowCount).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 1).Text = dt.Rows(rowCount).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 2).Text = dt.Rows(rowCount).Item("PremisesBuildingName").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 3).Text = dt.Rows(rowCount).Item("RoadStreetPostOffice").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 4).Text = dt.Rows(rowCount).Item("AreaLocality").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 5).Text = dt.Rows(rowCount).Item("TownCityDistrict").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 6).Text = dt.Rows(rowCount).Item("StateCodeIE").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 7).Text = dt.Rows(rowCount).Item("PinCode").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 8).Value = dt.Rows(rowCount).Item("TotRcptVoluntaryContr").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 9).Value = dt.Rows(rowCount).Item("GovtGrants").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 10).Value = dt.Rows(rowCount).Item("AmountAppliedObj").ToString
            sprSchduleIE3_Sheet1.Cells(rowCount, 11).Value = dt.Rows(rowCount).Item("BalanceAccumulated").ToString
        Next

        ' Uses the same filter on the second table. Its rows hold gross annual receipts in place
        ' of voluntary contributions and government grants, so this sheet uses one column fewer.
        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strIEAY.ToString) & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        For rowCount = 0 To dt.Rows.Count - 1
            If rowCount >= sprSchduleIE4_Sheet1.RowCount Then
                sprSchduleIE4_Sheet1.RowCount += 1
            End If
            sprSchduleIE4_Sheet1.Cells(rowCount, 0).Text = dt.Rows(rowCount).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 1).Text = dt.Rows(rowCount).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 2).Text = dt.Rows(rowCount).Item("PremisesBuildingName").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 3).Text = dt.Rows(rowCount).Item("RoadStreetPostOffice").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 4).Text = dt.Rows(rowCount).Item("AreaLocality").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 5).Text = dt.Rows(rowCount).Item("TownCityDistrict").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 6).Text = dt.Rows(rowCount).Item("StateCodeIE").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 7).Text = dt.Rows(rowCount).Item("PinCode").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 8).Value = dt.Rows(rowCount).Item("GrossAnnualReceipts").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 9).Value = dt.Rows(rowCount).Item("AmountAppliedObj").ToString
            sprSchduleIE4_Sheet1.Cells(rowCount, 10).Value = dt.Rows(rowCount).Item("BalanceAccumulated").ToString
        Next
    End Sub

    ''' <summary>
    ''' Advance is raised when the user moves forward past the sheet's edge. When AdvanceNext is
    ''' true, one row is inserted at NonEmptyRowCount, so with data in rows 0 to 4 a blank row lands
    ''' at index 5.
    ''' </summary>
    Private Sub sprSchJB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchJB.Advance
        If e.AdvanceNext = True Then
            Me.sprSchJB_Sheet1.AddRows(Me.sprSchJB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the JB handler, applied to the part B sheet.
    ''' </summary>
    Private Sub sprPartB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartB.Advance
        If e.AdvanceNext = True Then
            Me.sprPartB_Sheet1.AddRows(Me.sprPartB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again, applied to the part C sheet.
    ''' </summary>
    Private Sub sprPartC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartC.Advance
        If e.AdvanceNext = True Then
            Me.sprPartC_Sheet1.AddRows(Me.sprPartC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
End Class
