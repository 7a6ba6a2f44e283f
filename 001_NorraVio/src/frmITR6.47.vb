' Loads one assessee's house-property schedule for the year in strAY from the database into three
' spreadsheet grids and a text box. FillScheduleHP runs four queries keyed by intAssesseeNo and
' strAY, one after another. Each property fills a column of the house-property sheet, and each
' co-owner and each tenant fills a row of its own sheet. Unrealised rent from earlier years goes
' into txtRentEarlierYear. Every grid is cleared before it is filled, so values from an earlier
' load do not remain.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Windows.Forms

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleHP()
        Dim dtSchHP As New DataTable
        Dim rowSchHP As DataRow
        'Fill all the details
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtSchHP.Clear()
        dtSchHP = Connect.GetTable(strsql)
        ' The clear starts at column 1, so column 0 is left as it is and property n is written
        ' into column n.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        If dtSchHP.Rows.Count > 0 Then
            For i As Integer = 0 To dtSchHP.Rows.Count - 1
                ' Before property i is written into column i+1, HPAdvanceNext is called if the
                ' sheet has no such column. For example, the third property (i = 2) on a sheet
                ' with 3 columns needs column 3, so the call is made.
                If i + 1 >= sprHouseProperty_Sheet1.ColumnCount Then HPAdvanceNext()

                rowSchHP = dtSchHP.Rows(i)
                Dim annualValue As Double = 0.0
                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(IsDBNull(rowSchHP("Address")) = True, "", rowSchHP("Address"))
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(IsDBNull(rowSchHP("City")) = True, "", rowSchHP("City"))
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(IsDBNull(rowSchHP("State")) = True, "", rowSchHP("State"))
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(IsDBNull(rowSchHP("Pin")) = True, "", rowSchHP("Pin"))
                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(rowSchHP("IsPropertyCoOwned")) = True, False, rowSchHP("IsPropertyCoOwned"))

                ' The share may be stored as text with a percent sign. "50%" becomes "50" and then
                ' 0.5, and a null share becomes 0.
                Dim percentage As String = IIf(IsDBNull(rowSchHP("YourPercentage")) = True, 0, rowSchHP("YourPercentage"))
                percentage = percentage.Replace("%", "").Trim()
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(percentage) / 100.0
                ' A property that is not co-owned (False or blank) is given a full share of 1,
                ' whatever percentage was stored.
                If (sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "") Then
                    sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                End If
                ' Let Out wins when both let-out and self-occupied percentages are positive. When
                ' neither is positive, row 6 stays blank from the earlier clear.
                If If(IsDBNull(rowSchHP("PercentLetOut")) = True, 0, Val(rowSchHP("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                ElseIf If(IsDBNull(rowSchHP("PercentSO")) = True, 0, Val(rowSchHP("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                End If
                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(IsDBNull(rowSchHP("RentReceived")) = True, "", rowSchHP("RentReceived"))

                annualValue = IIf(IsDBNull(rowSchHP("AnnualLatableValue")) = True, 0, rowSchHP("AnnualLatableValue"))
                ' Row 9 ends up holding the larger of rent received and annual lettable value. For
                ' example, rent 120000 and value 150000 give 150000, and blank rent counts as 0
                ' through Val.
                If annualValue > Val((sprHouseProperty_Sheet1.Cells(9, i + 1).Value())) Then sprHouseProperty_Sheet1.Cells(9, i + 1).Value = annualValue

                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = IIf(IsDBNull(rowSchHP("MunicipalTax")) = True, "", rowSchHP("MunicipalTax"))

                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = IIf(IsDBNull(rowSchHP("TotalDeduction")) = True, "", rowSchHP("TotalDeduction"))

                ' Each column is recalculated only after all of its input rows have been written.
                HPCalculation(i + 1)
            Next
            ' The sheet's change handler is raised once for row 0, column 1 after all properties
            ' are loaded.
            sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
        End If

        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtSchHP.Clear()
        dtSchHP = Connect.GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        If dtSchHP.Rows.Count > 0 Then
            For i As Integer = 0 To dtSchHP.Rows.Count - 1
                ' The co-owner sheet grows by one row each time the records outnumber its rows.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
                rowSchHP = dtSchHP.Rows(i)
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rowSchHP("HPNo")) = True, "", rowSchHP("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(rowSchHP("NameOfCowner")) = True, "", rowSchHP("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rowSchHP("PANOfCowner")) = True, "", rowSchHP("PANOfCowner"))
                Dim ShareP As String = IIf(IsDBNull(rowSchHP("SharePercent")) = True, 0, rowSchHP("SharePercent"))
                ShareP = ShareP.Replace("%", "").Trim()
                ' The co-owner share is stored as a fraction, so "25%" becomes 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(ShareP) / 100.0
            Next
        End If

        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtSchHP.Clear()
        dtSchHP = Connect.GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If dtSchHP.Rows.Count > 0 Then
            For i As Integer = 0 To dtSchHP.Rows.Count - 1
                ' The tenant sheet grows one row at a time, the same way as the co-owner sheet.
                If i >= sprTenantDetails_Sheet1.RowCount Then sprTenantDetails_Sheet1.RowCount += 1
                rowSchHP = dtSchHP.Rows(i)
                sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rowSchHP("HPNo")) = True, "", rowSchHP("HPNo"))
                sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(rowSchHP("NameOfTenant")) = True, "", rowSchHP("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rowSchHP("PANOfTenant")) = True, "", rowSchHP("PANOfTenant"))
            Next
        End If
        strsql = "Select UnrealisedRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Val turns the returned value into a number, and text that does not begin with digits
        ' gives 0.
        txtRentEarlierYear.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
    End Sub

End Class
