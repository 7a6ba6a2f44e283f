' Loads the saved house-property schedule for the current assessee and assessment year into the
' form's spreadsheet grids and a text box. FillScheduleHP runs four queries one after another
' through GetTable and Getsqlvalue. Each query is keyed by the shared intAssesseeNo and strAY
' fields, and they share the strsql field and one DataTable. Each house property fills one column
' of the main sheet, and each filled column goes to HPCalculation. Co-owner rows, tenant rows and
' the earlier-year unrealised rent follow. Any runtime error jumps to a handler that logs and
' reports it, then leaves the sub.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleHP()
        'This function will populate the previous year's data in the Schedules HP.
        On Error GoTo PROC_ERR
        Dim dtTab As New DataTable
        Dim RecInsert As Boolean
        Dim i, j As Integer
        Dim dRow As DataRow
        Dim s As String
        Dim Percent As String

        'Schedule - House Property
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtTab.Clear()
        dtTab = GetTable(strsql)

        ' Clears every row from column 1 onward and leaves column 0 untouched, so record i is
        ' written to column i + 1.
        sprHouseProperty_Sheet1.ClearRange(0, 1, (sprHouseProperty_Sheet1.RowCount - 1), (sprHouseProperty_Sheet1.ColumnCount - 1), True)
        If dtTab.Rows.Count > 0 Then

            For i = 0 To dtTab.Rows.Count - 1

                ' HPAdvanceNext is called before writing when column i + 1 is not below
                ' ColumnCount. With ColumnCount 3, the third record (i = 2) triggers it.
                If (i + 1) >= sprHouseProperty_Sheet1.ColumnCount Then
                    Call HPAdvanceNext()
                End If

                ' Declared inside the loop, so it starts at 0 for every property.
                Dim AnnualLatableValue As Double = 0
                dRow = dtTab.Rows(i)
                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(IsDBNull(dRow.Item("Address")) = True, "", dRow.Item("Address"))      'Address 
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(IsDBNull(dRow.Item("City")) = True, "", dRow.Item("City"))           'City
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(IsDBNull(dRow.Item("State")) = True, "", dRow.Item("State"))         'State
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(IsDBNull(dRow.Item("Pin")) = True, "", dRow.Item("Pin"))            'Pin 
                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(dRow.Item("IsPropertyCoOwned")) = True, False, dRow.Item("IsPropertyCoOwned"))        'IsPropertyCoOwned

                'Percentage
                Percent = IIf(IsDBNull(dRow.Item("YourPercentage")) = True, 0, dRow.Item("YourPercentage"))
                ' A stored value such as "50 %" becomes "50". Val then gives 50, and 0.5 is
                ' written as the share.
                Percent = Percent.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(Percent) / 100

                'if co owned = false then percentage 100%
                If sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "" Then
                    ' When the co-owned cell compares equal to "False" or is empty, the share is
                    ' forced to 1, overriding the stored percentage.
                    sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                End If

                ' A positive let-out percentage wins over a positive self-occupied one. If neither
                ' is positive, the type cell stays cleared.
                If If(IsDBNull(dRow.Item("PercentLetOut")), 0, Val(dRow.Item("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                ElseIf If(IsDBNull(dRow.Item("PercentSO")), 0, Val(dRow.Item("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                End If

                'Omit scr as already filled
                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(IsDBNull(dRow.Item("RentReceived")) = True, "", dRow.Item("RentReceived"))        'RentReceived

                AnnualLatableValue = IIf(IsDBNull(dRow.Item("AnnualLatableValue")) = True, 0, dRow.Item("AnnualLatableValue"))
                ' Row 9 keeps the larger of rent received and annual lettable value. For example,
                ' rent 120000 and value 150000 leave 150000. An empty rent cell counts as 0
                ' through Val.
                If AnnualLatableValue > Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, i + 1).Value = AnnualLatableValue
                End If

                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = IIf(IsDBNull(dRow.Item("MunicipalTax")) = True, "", dRow.Item("MunicipalTax"))        'Municipal Tax
                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = IIf(IsDBNull(dRow.Item("TotalDeduction")) = True, "", dRow.Item("TotalDeduction"))    'TotalDeduction
                ' Runs only after this column's inputs are in place, so the calculation sees the
                ' loaded values.
                Call HPCalculation(i + 1)

            Next

            ' The sheet's change handler is called directly once, after all columns are filled,
            ' with a change at row 0, column 1.
            sprHouseProperty_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        'Schedule - House Property - Co owner details
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtTab.Clear()
        ' The DataTable returned by GetTable replaces the cleared one.
        dtTab = GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, (sprITR2CoOwnerProp_Sheet1.RowCount - 1), (sprITR2CoOwnerProp_Sheet1.ColumnCount - 1), True)
        If dtTab.Rows.Count > 0 Then
            For i = 0 To dtTab.Rows.Count - 1
                ' Adds a row whenever the record index reaches RowCount, so every returned record
                ' gets its own row.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount = sprITR2CoOwnerProp_Sheet1.RowCount + 1
                End If

                dRow = dtTab.Rows(i)
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dRow.Item("HPNo")) = True, "", dRow.Item("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dRow.Item("NameOfCowner")) = True, "", dRow.Item("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dRow.Item("PANOfCowner")) = True, "", dRow.Item("PANOfCowner"))

                'Share Percent
                Percent = IIf(IsDBNull(dRow.Item("SharePercent")) = True, 0, dRow.Item("SharePercent"))
                Percent = Percent.Replace("%", "").Trim
                ' The co-owner share is stored as a fraction in the cell text, for example "25%"
                ' becomes 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(Percent) / 100
            Next
        End If

        'Schedule Tenant Details
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtTab.Clear()
        dtTab = GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, (sprTenantDetails_Sheet1.RowCount - 1), (sprTenantDetails_Sheet1.ColumnCount - 1), True)
        If dtTab.Rows.Count > 0 Then
            For i = 0 To dtTab.Rows.Count - 1
                ' Grows the tenant sheet the same way as the co-owner sheet. Column 0 links each
                ' tenant to its property through HPNo.
                If i >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount = sprTenantDetails_Sheet1.RowCount + 1
                End If
                dRow = dtTab.Rows(i)
                sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dRow.Item("HPNo")) = True, "", dRow.Item("HPNo"))
                sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dRow.Item("NameOfTenant")) = True, "", dRow.Item("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dRow.Item("PANOfTenant")) = True, "", dRow.Item("PANOfTenant"))
            Next
        End If

        'Scheduletable Previous Year Unrealised Rent
        strsql = "Select UnrealisedRent from HPOtherDetail" _
                & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Val converts the returned value's text to a number, so non-numeric text shows as 0.
        txtRentEarlierYear.Text = Val(Getsqlvalue(strsql, Nothing).ToString)

PROC_EXIT:
        Exit Sub
PROC_ERR:
        Dim strProcName As String = "frmITR616 - FillScheduleHP"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        ' Resume PROC_EXIT clears the error state and leaves through the normal exit.
        Resume PROC_EXIT
    End Sub


End Class
