' Fills the house-property schedule of the form from the assessee's saved rows for the current
' assessment year. FillScheduleHP reads four tables in turn: property rows go into the main grid
' one column per property, then co-owners, then tenants, then two rent figures into text boxes.
' After the property columns are written, each column is recalculated and the grid's change
' handler runs once. Every query is filtered by the shared intAssesseeNo and strAY values, so
' these must be set before the call.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.Runtime.InteropServices
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level table that keeps the HPOtherDetail result after FillScheduleHP returns.
    ''' </summary>
    Dim dt1 As DataTable
    Private Sub FillScheduleHP()
        ' Any runtime error jumps to L1, where it is logged and reported before the method exits
        ' at L0.
        On Error GoTo L1
        Dim dtHouseProperty1 As New DataTable
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dtHouseProperty1.Clear()
        dtHouseProperty1 = GetTable(strsql)
        ' Clears from column 1 onward and leaves column 0 untouched, because property data starts
        ' at column 1.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        Dim dr As DataRow
        Dim dblOwnedBy As Double
        Dim strPercent As String
        Dim clmindex As Integer
        If dtHouseProperty1.Rows.Count > 0 Then
            For clmindex = 0 To dtHouseProperty1.Rows.Count - 1
                ' Property n goes in column n+1, so HPAdvanceNext is called whenever that index
                ' reaches ColumnCount.
                If clmindex + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                dblOwnedBy = 0.0
                dr = dtHouseProperty1.Rows(clmindex)
                sprHouseProperty_Sheet1.Cells(0, clmindex + 1).Text = IIf(IsDBNull(dr("Address")), "", dr("Address"))
                sprHouseProperty_Sheet1.Cells(1, clmindex + 1).Text = IIf(IsDBNull(dr("City")), "", dr("City"))
                sprHouseProperty_Sheet1.Cells(2, clmindex + 1).Text = IIf(IsDBNull(dr("State")), "", dr("State"))
                sprHouseProperty_Sheet1.Cells(3, clmindex + 1).Text = IIf(IsDBNull(dr("Pin")), "", dr("Pin"))
                sprHouseProperty_Sheet1.Cells(4, clmindex + 1).Value = IIf(IsDBNull(dr("IsPropertyCoOwned")), False, dr("IsPropertyCoOwned"))
                ' A stored share such as "50%" has its percent sign stripped and becomes 0.5 in
                ' row 5. A null share becomes 0.
                strPercent = IIf(IsDBNull(dr("YourPercentage")), 0, dr("YourPercentage"))
                strPercent = strPercent.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, clmindex + 1).Value = Val(strPercent) / 100
                ' If the property is not marked co-owned, the share is forced to 1, meaning full
                ' ownership.
                If (sprHouseProperty_Sheet1.Cells(4, clmindex + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, clmindex + 1).Value = "") Then
                    sprHouseProperty_Sheet1.Cells(5, clmindex + 1).Value = 1
                End If
                ' A positive let-out percentage takes precedence over self-occupied. If neither
                ' percentage is positive, row 6 stays as it was cleared.
                If ((IIf(IsDBNull("PercentLetOut"), 0, Val(dr("PercentLetOut")))) > 0) Then
                    sprHouseProperty_Sheet1.Cells(6, clmindex + 1).Text = "Let Out"
                ElseIf ((IIf(IsDBNull("PercentSO"), 0, Val(dr("PercentSO")))) > 0) Then
                    sprHouseProperty_Sheet1.Cells(6, clmindex + 1).Text = "Self-Occupied"
                End If
                sprHouseProperty_Sheet1.Cells(9, clmindex + 1).Value = IIf(IsDBNull(dr("RentReceived")), "", dr("RentReceived"))
                ' Row 9 keeps the larger of rent received and annual lettable value. For example,
                ' rent 120000 and lettable value 150000 gives 150000.
                dblOwnedBy = IIf(IsDBNull(dr("AnnualLatableValue")), 0, dr("AnnualLatableValue"))
                If dblOwnedBy > Val(sprHouseProperty_Sheet1.Cells(9, clmindex + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, clmindex + 1).Value = dblOwnedBy
                End If
                sprHouseProperty_Sheet1.Cells(11, clmindex + 1).Value = IIf(IsDBNull(dr("MunicipalTax")), "", dr("MunicipalTax"))
                sprHouseProperty_Sheet1.Cells(16, clmindex + 1).Value = IIf(IsDBNull(dr("TotalDeduction")), "", dr("TotalDeduction"))
                ' Recalculates this column only after all of its input rows are written.
                HPCalculation(clmindex + 1)
            Next
            ' Raises the grid's change handler once for row 0, column 1 after every column is
            ' loaded.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtHouseProperty1.Clear()
        dtHouseProperty1 = GetTable(strsql)
        ' The co-owner and tenant grids hold one row per record, and a row is added whenever the
        ' index passes RowCount.
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        Dim i As Integer
        If dtHouseProperty1.Rows.Count > 0 Then
            For i = 0 To dtHouseProperty1.Rows.Count - 1
                If (i >= sprITR2CoOwnerProp_Sheet1.RowCount) Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                dr = dtHouseProperty1.Rows(i)
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dr("HPNo")), "", dr("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dr("NameOfCowner")), "", dr("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dr("PANOfCowner")), "", dr("PANOfCowner"))
                strPercent = IIf(IsDBNull(dr("SharePercent")), 0, dr("SharePercent"))
                strPercent = strPercent.Replace("%", "").Trim
                ' The co-owner share is written as text after the same percent-to-fraction
                ' conversion, so "25%" becomes 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(strPercent) / 100
            Next
        End If

        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtHouseProperty1.Clear()
        dtHouseProperty1 = GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If dtHouseProperty1.Rows.Count > 0 Then
            For i = 0 To dtHouseProperty1.Rows.Count - 1
                If (i >= sprTenantDetails_Sheet1.RowCount) Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                dr = dtHouseProperty1.Rows(i)
                sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dr("HPNo")), "", dr("HPNo"))
                sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dr("NameOfTenant")), "", dr("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dr("PANOfTenant")), "", dr("PANOfTenant"))
            Next

        End If

        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        ' Only the first row is used. With no rows, both text boxes keep their earlier contents.
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            txtRentEarlierYear.Text = dt1.Rows(0)("UnrealisedRent").ToString
            txtArrearsOfRent.Text = dt1.Rows(0)("ArrearsRent").ToString
        End If
L0:
        Exit Sub
L1:
        ' Because execution stops at the first error, grids loaded before the failure stay filled
        ' and later ones are left untouched.
        LogError("frmITR6 - FillScheduleHP")
        Call ReportErrors()
        Resume L0
    End Sub

End Class
