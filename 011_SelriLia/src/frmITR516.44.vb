' Loads one assessee's saved figures from database tables into the form's FarPoint sheets and text
' boxes. Both methods build a query in the shared strsql field from the shared intAssesseeNo and a
' year field (strFY or strAY), with single quotes doubled. They fetch rows through GetTable and
' copy fields into cells, replacing nulls with blanks, False or 0. FillsprPL1Details fills
' whichever two-column sheet it is given. FillScheduleHP fills the house-property grid with one
' column per property, then the co-owner and tenant sheets and two rent text boxes.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form


    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)
        Dim intr As Integer
        Dim dt As DataTable

        ' Clears every cell of the target sheet so rows from an earlier header or year do not
        ' remain below the new ones.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString.Replace("'", "''") & "' AND Header='" & strPLDetails.ToString.Replace("'", "''") & "'"
        dt = GetTable(strsql)
        For intr = 0 To dt.Rows.Count - 1
            ' Grows the sheet whenever the current row reaches the last row, so one empty row
            ' always stays below the data: a 3-row sheet given 5 records ends with 6 rows.
            If intr >= sprSpreadSheet.Rows.Count - 1 Then
                sprSpreadSheet.Rows.Count += 1
            End If
            With sprSpreadSheet
                ' ToString already turns a DBNull description into an empty string.
                sprSpreadSheet.Cells(intr, 0).Text = IIf(IsDBNull(dt.Rows(intr)("Discription").ToString), "", dt.Rows(intr)("Discription").ToString)
                ' A null amount is shown as an empty cell rather than 0.
                sprSpreadSheet.Cells(intr, 1).Value = IIf(IsDBNull(dt.Rows(intr)("Amount")), "", dt.Rows(intr)("Amount"))
            End With

        Next

    End Sub

    Private Sub FillScheduleHP()
        ' Any error in the four loads below jumps to the handler, and the loads after the failing
        ' one are skipped.
        On Error GoTo Err_Renamed
        Dim i As Integer
        Dim rowHP As DataRow
        Dim dt As New DataTable
        Dim rowIpcValue As Integer
        Dim rentValue As Double
        Dim perc As String

        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' order by SrNo"
        dt.Clear()
        dt = GetTable(strsql)

        ' Column 0 is left as it is; each property record fills its own column from 1 onward.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        If dt.Rows.Count > 0 Then
            For rowIpcValue = 0 To dt.Rows.Count - 1
                ' HPAdvanceNext is called before a record is written into a column at or past the
                ' sheet's last column.
                If rowIpcValue + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                rentValue = 0
                rowHP = dt.Rows(rowIpcValue)
                sprHouseProperty_Sheet1.Cells(0, rowIpcValue + 1).Text = IIf(IsDBNull(rowHP.Item("Address")), "", rowHP.Item("Address"))
                sprHouseProperty_Sheet1.Cells(1, rowIpcValue + 1).Text = IIf(IsDBNull(rowHP.Item("City")), "", rowHP.Item("City"))
                sprHouseProperty_Sheet1.Cells(2, rowIpcValue + 1).Text = IIf(IsDBNull(rowHP.Item("State")), "", rowHP.Item("State"))
                sprHouseProperty_Sheet1.Cells(3, rowIpcValue + 1).Text = IIf(IsDBNull(rowHP.Item("Pin")), "", rowHP.Item("Pin"))
                sprHouseProperty_Sheet1.Cells(4, rowIpcValue + 1).Value = IIf(IsDBNull(rowHP.Item("IsPropertyCoOwned")), False, rowHP.Item("IsPropertyCoOwned"))
                ' Turns a stored share such as "50%" into "50", and then into 0.5 in row 5.
                perc = IIf(IsDBNull(rowHP.Item("YourPercentage")), 0, rowHP.Item("YourPercentage"))
                perc = perc.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, rowIpcValue + 1).Value = Val(perc) / 100
                ' A property that is not co-owned (False or blank) counts as wholly owned, so its
                ' share is forced to 1.
                If sprHouseProperty_Sheet1.Cells(4, rowIpcValue + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, rowIpcValue + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, rowIpcValue + 1).Value = 1
                End If
                ' Let-out takes precedence over self-occupied. If neither percentage is positive,
                ' row 6 stays blank.
                If Val(IIf(IsDBNull(rowHP.Item("PercentLetOut")), 0, rowHP.Item("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, rowIpcValue + 1).Text = "Let Out"
                ElseIf Val(IIf(IsDBNull(rowHP.Item("PercentSO")), 0, rowHP.Item("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, rowIpcValue + 1).Text = "Self-Occupied"

                End If
                sprHouseProperty_Sheet1.Cells(9, rowIpcValue + 1).Value = IIf(IsDBNull(rowHP.Item("RentReceived")), "", rowHP.Item("RentReceived"))
                rentValue = IIf(IsDBNull(rowHP.Item("AnnualLatableValue")), 0, rowHP.Item("AnnualLatableValue"))

                ' Row 9 keeps the larger of rent received and annual lettable value: rent 100000
                ' with a value of 120000 shows 120000.
                If rentValue > Val(sprHouseProperty_Sheet1.Cells(9, rowIpcValue + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, rowIpcValue + 1).Value = rentValue
                End If
                sprHouseProperty_Sheet1.Cells(11, rowIpcValue + 1).Value = IIf(IsDBNull(rowHP.Item("MunicipalTax")), "", rowHP.Item("MunicipalTax"))
                sprHouseProperty_Sheet1.Cells(16, rowIpcValue + 1).Value = IIf(IsDBNull(rowHP.Item("TotalDeduction")), "", rowHP.Item("TotalDeduction"))
                ' Runs the per-column calculation only after every input row of this column has
                ' been set.
                HPCalculation(rowIpcValue + 1)

            Next
            ' Raises the sheet's change handler once, with a made-up event at row 0, column 1, so
            ' that work done on edits also runs after a load. This happens only when at least one
            ' property was loaded.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If


        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
        dt.Clear()
        dt = GetTable(strsql)

        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Unlike the profit-and-loss sheet, these sheets grow only when the index passes
                ' the last row, so no spare row is kept.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                rowHP = dt.Rows(i)
                With sprITR2CoOwnerProp_Sheet1
                    sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rowHP.Item("HPNo")), "", rowHP.Item("HPNo"))
                    sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(rowHP.Item("NameOfCowner")), "", rowHP.Item("NameOfCowner"))
                    sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rowHP.Item("PANOfCowner")), "", rowHP.Item("PANOfCowner"))
                    perc = IIf(IsDBNull(rowHP.Item("SharePercent")), 0, rowHP.Item("SharePercent"))
                    perc = perc.Replace("%", "").Trim
                    ' The share is written as a fraction's text, so "25%" becomes 0.25.
                    sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(perc) / 100
                End With
            Next
        End If
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        dt.Clear()
        dt = GetTable(strsql)

        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If i >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                rowHP = dt.Rows(i)
                With sprTenantDetails_Sheet1
                    sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rowHP.Item("HPNo")), "", rowHP.Item("HPNo"))
                    sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(rowHP.Item("NameOfTenant")), "", rowHP.Item("NameOfTenant"))
                    sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rowHP.Item("PANOfTenant")), "", rowHP.Item("PANOfTenant"))
                End With
            Next
        End If
        ' dt1 is a form-level table rather than a local one. Only its first row is read.
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' When no row exists, both text boxes keep whatever they showed before.
        If dt1.Rows.Count > 0 Then
            txtRentEalier25A.Text = dt1.Rows(0).Item("UnrealisedRent").ToString
            txtArrearRent25B.Text = dt1.Rows(0).Item("ArrearsRent").ToString
        End If

Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' Logs the error, reports it, and then leaves through Exit_Renamed, so the caller sees no
        ' exception.
        ClsError.LogError("frmITR2 - FillScheduleHP")
        ClsError.ReportErrors()
        Resume Exit_Renamed

    End Sub

End Class
