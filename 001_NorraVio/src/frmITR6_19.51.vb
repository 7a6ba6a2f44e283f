' Loads the house-property schedule for the current assessee and assessment year from four tables
' into the form's spreadsheets and a text box. Each property becomes one column of the
' house-property sheet, starting at column 1, while co-owners and tenants become rows of their own
' sheets, each carrying an HPNo. Every sheet is cleared before filling, so a reload replaces
' earlier content rather than appending to it. After each property column is written,
' HPCalculation recomputes that column, and one change event is raised once all columns are in
' place.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the latest other-details query result at form level and is replaced on every call to
    ''' FillScheduleHP.
    ''' </summary>
    Dim dt1 As DataTable
    Private Sub FillScheduleHP()
        Dim dtScheduleHP As DataTable
        Dim dblTotDeduction As Double
        Dim PropCoOwnNo As String
        Dim i As Integer
        ' The assessee number is concatenated directly while the year has its single quotes
        ' doubled; ordering by SrNo fixes which column each property lands in.
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' order by SrNo"
        dtScheduleHP = GetTable(strsql)

        ' Clearing starts at column 1, so the captions in column 0 survive a reload.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)

        If dtScheduleHP.Rows.Count > 0 Then
            For i = 0 To dtScheduleHP.Rows.Count - 1
                ' Property i goes into column i + 1, so HPAdvanceNext is called before writing
                ' whenever that column index reaches the current column count; for example, the
                ' fourth property needs column 4, which a four-column sheet lacks.
                If i + 1 >= sprHouseProperty_Sheet1.ColumnCount Then
                    HPAdvanceNext()
                End If
                dblTotDeduction = 0

                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("Address")) = True, "", dtScheduleHP.Rows(i)("Address"))
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("City")) = True, "", dtScheduleHP.Rows(i)("City"))
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("State")) = True, "", dtScheduleHP.Rows(i)("State"))
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("Pin")) = True, "", dtScheduleHP.Rows(i)("Pin"))

                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(dtScheduleHP.Rows(i)("IsPropertyCoOwned")) = True, False, dtScheduleHP.Rows(i)("IsPropertyCoOwned"))
                ' A null owner converts to an empty string here, so both null and blank fall back
                ' to the code SE in row 20.
                If dtScheduleHP.Rows(i)("PropertyOwner").ToString <> "" Then
                    sprHouseProperty_Sheet1.Cells(20, i + 1).Text = dtScheduleHP.Rows(i)("PropertyOwner").ToString
                Else
                    sprHouseProperty_Sheet1.Cells(20, i + 1).Value = "SE"
                End If

                ' The share may carry a percent sign; it is stripped and scaled to a fraction, so
                ' "50%" becomes 0.5 and null becomes 0.
                PropCoOwnNo = IIf(IsDBNull(dtScheduleHP.Rows(i)("YourPercentage")) = True, 0, dtScheduleHP.Rows(i)("YourPercentage"))
                PropCoOwnNo = PropCoOwnNo.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(PropCoOwnNo) / 100

                ' A property not marked as co-owned gets a share of 1, overriding whatever
                ' percentage was stored.
                If sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                End If

                ' Let Out takes precedence when both percentages are positive; if neither is
                ' positive, row 6 stays empty from the clear above.
                If IIf(IsDBNull("PercentLetOut") = True, 0, Val(dtScheduleHP.Rows(i)("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                ElseIf IIf(IsDBNull("PercentSO") = True, 0, Val(dtScheduleHP.Rows(i)("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                End If

                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(IsDBNull(dtScheduleHP.Rows(i)("RentReceived")) = True, "", dtScheduleHP.Rows(i)("RentReceived"))

                dblTotDeduction = IIf(IsDBNull(dtScheduleHP.Rows(i)("AnnualLatableValue")) = True, 0, dtScheduleHP.Rows(i)("AnnualLatableValue"))
                ' Row 9 ends up holding the larger of rent received and annual letable value; for
                ' example, rent 100000 with letable value 120000 shows 120000, and a null letable
                ' value counts as 0.
                If dblTotDeduction > Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, i + 1).Value = dblTotDeduction
                End If

                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = IIf(IsDBNull(dtScheduleHP.Rows(i)("MunicipalTax")) = True, "", dtScheduleHP.Rows(i)("MunicipalTax"))
                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = IIf(IsDBNull(dtScheduleHP.Rows(i)("TotalDeduction")) = True, "", dtScheduleHP.Rows(i)("TotalDeduction"))

                ' Runs only after every cell of this column has been written, so the calculation
                ' sees the loaded values.
                HPCalculation(i + 1)

            Next
            ' Raised once after the loop, and only when at least one property was loaded, with
            ' cell (0, 1) so the change handler reacts as if the first property's address had been
            ' edited.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        'co-owner
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
        dtScheduleHP.Clear()
        dtScheduleHP = GetTable(strsql)

        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        If dtScheduleHP.Rows.Count > 0 Then
            For i = 0 To dtScheduleHP.Rows.Count - 1
                ' Rows are added one at a time when the data outgrows the sheet; surplus rows from
                ' earlier loads are only cleared, not removed.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("HPNo")) = True, "", dtScheduleHP.Rows(i)("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("NameOfCowner")) = True, "", dtScheduleHP.Rows(i)("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("PANOfCowner")) = True, "", dtScheduleHP.Rows(i)("PANOfCowner"))

                PropCoOwnNo = IIf(IsDBNull(dtScheduleHP.Rows(i)("SharePercent")) = True, 0, dtScheduleHP.Rows(i)("SharePercent"))
                PropCoOwnNo = PropCoOwnNo.Replace("%", "").Trim
                ' Uses the same percent-to-fraction conversion as the property sheet, so 25%
                ' becomes 0.25.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(PropCoOwnNo) / 100
            Next
        End If

        'Tenant Details
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        dtScheduleHP.Clear()
        dtScheduleHP = GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)

        If dtScheduleHP.Rows.Count > 0 Then
            For i = 0 To dtScheduleHP.Rows.Count - 1
                If i >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("HPNo")) = True, "", dtScheduleHP.Rows(i)("HPNo"))
                sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("NameOfTenant")) = True, "", dtScheduleHP.Rows(i)("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtScheduleHP.Rows(i)("PANOfTenant")) = True, "", dtScheduleHP.Rows(i)("PANOfTenant"))
            Next
        End If

        'Other Details
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only UnrealisedRent from the first returned row is shown; when no row exists, the text
        ' box keeps its previous content.
        If dt1.Rows.Count > 0 Then
            txtRentEarlierYear.Text = dt1.Rows(0).Item("UnrealisedRent").ToString
        End If

    End Sub
End Class
