' Loads two charitable-institution schedules from the database into spreadsheet grids, switches
' which of five detail panels fills the form, and adds a blank row to a grid when the user moves
' forward past its end. LoadIE runs one query per schedule, filtered by the shared assessee number
' and a given assessment year, and writes each result row into the matching grid row. It stores
' each SQL statement in the shared StrSql field before running it.
Imports System
Imports System.Text.StringBuilder
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    Private Sub LoadIE(ByVal strIEAY As String)

        'Schedule IE Part III
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strIEAY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        Dim ds As DataTable = Connect.GetTable(StrSql)

        For i As Integer = 0 To ds.Rows.Count - 1
            ' The sheet grows one row at a time only when results outnumber its rows. For example,
            ' a 5-row sheet with 7 results gets rows 5 and 6 added. Rows beyond the result count
            ' keep whatever they held.
            If i >= Me.sprSchduleIE3_Sheet1.RowCount Then Me.sprSchduleIE3_Sheet1.RowCount += 1
            Me.sprSchduleIE3_Sheet1.Cells(i, 0).Text = ds.Rows(i).Item("ObjectiveOfInstitution").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 1).Text = ds.Rows(i).Item("FlatDoorBlockNumber").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 2).Text = ds.Rows(i).Item("PremisesBuildingName").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 3).Text = ds.Rows(i).Item("RoadStreetPostOffice").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 4).Text = ds.Rows(i).Item("AreaLocality").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 5).Text = ds.Rows(i).Item("TownCityDistrict").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 6).Text = ds.Rows(i).Item("StateCodeIE").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 7).Text = ds.Rows(i).Item("PinCode").ToString
            ' The amount columns 8 to 11 are set through Value rather than Text, each taking the
            ' column's string form.
            Me.sprSchduleIE3_Sheet1.Cells(i, 8).Value = ds.Rows(i).Item("TotRcptVoluntaryContr").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 9).Value = ds.Rows(i).Item("GovtGrants").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 10).Value = ds.Rows(i).Item("AmountAppliedObj").ToString
            Me.sprSchduleIE3_Sheet1.Cells(i, 11).Value = ds.Rows(i).Item("BalanceAccumulated").ToString
        Next

        'Schedule IE Part IV 

        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strIEAY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        ' The Part III table is dropped here, and StrSql is overwritten with the Part IV query.
        ds = New DataTable
        ds = Connect.GetTable(StrSql)

        For i As Integer = 0 To ds.Rows.Count - 1
            ' Same growth rule as Part III. This grid has 11 columns, with amounts in columns 8 to
            ' 10.
            If i >= Me.sprSchduleIE4_Sheet1.RowCount Then Me.sprSchduleIE4_Sheet1.RowCount += 1
            Me.sprSchduleIE4_Sheet1.Cells(i, 0).Text = ds.Rows(i).Item("ObjectiveOfInstitution").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 1).Text = ds.Rows(i).Item("FlatDoorBlockNumber").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 2).Text = ds.Rows(i).Item("PremisesBuildingName").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 3).Text = ds.Rows(i).Item("RoadStreetPostOffice").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 4).Text = ds.Rows(i).Item("AreaLocality").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 5).Text = ds.Rows(i).Item("TownCityDistrict").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 6).Text = ds.Rows(i).Item("StateCodeIE").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 7).Text = ds.Rows(i).Item("PinCode").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 8).Value = ds.Rows(i).Item("GrossAnnualReceipts").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 9).Value = ds.Rows(i).Item("AmountAppliedObj").ToString
            Me.sprSchduleIE4_Sheet1.Cells(i, 10).Value = ds.Rows(i).Item("BalanceAccumulated").ToString
        Next

    End Sub
    Private Sub ShowGroupBox(ByVal ctrl As Panel)
        ' All five panels are hidden first, so only the panel passed in ends up visible.
        Me.pnlDetails.Visible = False
        Me.pnlInvestment.Visible = False
        Me.pnlUtilization.Visible = False
        Me.pnlOtherDetails.Visible = False
        Me.pnl115TD.Visible = False


        ctrl.Visible = True
        ' Fill docking makes the chosen panel take the whole client area of its parent.
        ctrl.Dock = DockStyle.Fill
    End Sub
    Private Sub sprAccumulated_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)

    End Sub


    Private Sub sprPartA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchJB.Advance
        ' A blank row is inserted at index NonEmptyRowCount only when the user moves forward. For
        ' example, with three filled rows, the new row goes at index 3.
        If e.AdvanceNext = True Then
            sprPartA_Sheet1.AddRows(sprPartA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPartB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartB.Advance
        If e.AdvanceNext = True Then
            ' Same forward-advance rule, applied to the Part B sheet.
            sprPartB_Sheet1.AddRows(sprPartB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPartC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartC.Advance
        If e.AdvanceNext = True Then
            ' Same forward-advance rule, applied to the Part C sheet.
            sprPartC_Sheet1.AddRows(sprPartC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
End Class
