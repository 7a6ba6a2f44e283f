' Loads the saved house-property schedule for the current assessee and assessment year
' (intAssesseeNo, strAY) into the form's controls. It reads four tables in turn, each through
' Connect: HPStandard fills one column per property in sprHouseProperty, HPCownerDetails fills one
' row per co-owner in sprITR2CoOwnerProp, HPTenantDetails fills one row per tenant in
' sprTenantDetails, and HPOtherDetail supplies the arrears figure in txtArrearRent25B. The same
' tblHP and strsql are reused for each query, and each grid is cleared before it is refilled.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleHP()
        Dim tblHP As New DataTable
        Dim RowHP As DataRow
        Dim dblTemp As Double
        Dim strPercent As String

        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        tblHP.Clear()
        tblHP = Connect.GetTable(strsql)

        ' The clear starts at column 1, so column 0 is left as it is and only the property columns
        ' are wiped.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)

        If tblHP.Rows.Count > 0 Then
            For I As Integer = 0 To tblHP.Rows.Count - 1
                ' With ColumnCount 3, records 0 and 1 fit in columns 1 and 2, but record 2 would
                ' need column 3, so HPAdvanceNext is called before that write.
                If I + 1 >= sprHouseProperty_Sheet1.ColumnCount Then  'if need to add precolumn
                    HPAdvanceNext()
                End If
                dblTemp = 0
                RowHP = tblHP.Rows(I)
                sprHouseProperty_Sheet1.Cells(0, I + 1).Text = IIf(IsDBNull(RowHP("Address")) = True, "", RowHP("Address"))
                sprHouseProperty_Sheet1.Cells(1, I + 1).Text = IIf(IsDBNull(RowHP("City")) = True, "", RowHP("City"))
                sprHouseProperty_Sheet1.Cells(2, I + 1).Text = IIf(IsDBNull(RowHP("State")) = True, "", RowHP("State"))
                sprHouseProperty_Sheet1.Cells(3, I + 1).Text = IIf(IsDBNull(RowHP("Pin")) = True, "", RowHP("Pin"))
                sprHouseProperty_Sheet1.Cells(4, I + 1).Value = IIf(IsDBNull(RowHP("IsPropertyCoOwned")) = True, False, RowHP("IsPropertyCoOwned"))

                ' A null percentage becomes 0. A stored "50 %" becomes "50" and then 0.5 in row 5.
                strPercent = IIf(IsDBNull(RowHP("YourPercentage")) = True, 0, RowHP("YourPercentage"))
                strPercent = strPercent.Replace("%", "").Trim()

                sprHouseProperty_Sheet1.Cells(5, I + 1).Value = Val(strPercent) / 100
                sprHouseProperty_Sheet1.Cells(20, I + 1).Text = IIf(RowHP("PropertyOwner").ToString = "", "", RowHP("PropertyOwner").ToString)

                ' When the property is not co-owned, the share in row 5 is overwritten with 1,
                ' which is the whole property, whatever YourPercentage held.
                If sprHouseProperty_Sheet1.Cells(4, I + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, I + 1).Value = "" Then sprHouseProperty_Sheet1.Cells(5, I + 1).Value = 1

                ' A positive let-out figure wins over a positive self-occupied one. If neither is
                ' positive, row 6 keeps the blank left by the clear.
                If IIf(IsDBNull("PercentLetOut") = True, 0, Val(RowHP("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, I + 1).Text = "Let Out"
                ElseIf IIf(IsDBNull("PercentSO") = True, 0, Val(RowHP("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, I + 1).Text = "Self-Occupied"
                End If

                ' Row 9 ends up with the larger of RentReceived and AnnualLatableValue. For
                ' example, rent 120000 and value 150000 gives 150000. A null rent becomes "",
                ' which Val reads as 0.
                sprHouseProperty_Sheet1.Cells(9, I + 1).Value = IIf(IsDBNull(RowHP("RentReceived")) = True, "", RowHP("RentReceived"))
                dblTemp = IIf(IsDBNull(RowHP("AnnualLatableValue")) = True, 0, RowHP("AnnualLatableValue"))

                If dblTemp > Val(sprHouseProperty_Sheet1.Cells(9, I + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, I + 1).Value = dblTemp
                End If
                sprHouseProperty_Sheet1.Cells(10, I + 1).Value = Val(RowHP("UnRealizedRent").ToString)
                sprHouseProperty_Sheet1.Cells(11, I + 1).Value = IIf(IsDBNull(RowHP("MunicipalTax")) = True, "", RowHP("MunicipalTax"))
                sprHouseProperty_Sheet1.Cells(16, I + 1).Value = IIf(IsDBNull(RowHP("TotalDeduction")) = True, "", RowHP("TotalDeduction"))
                ' Runs the per-property calculation for this column only after all of its input
                ' rows are filled.
                HPCalculation(CShort(I + 1))
            Next
            ' Invokes the grid's change handler once after the loop, as if cell (0, 1) had been
            ' edited.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        tblHP.Clear()
        tblHP = Connect.GetTable(strsql)

        ' Unlike the property grid, the co-owner grid is cleared from column 0. Rows are added one
        ' at a time when the saved records outnumber the existing rows.
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)

        If tblHP.Rows.Count > 0 Then
            For I As Integer = 0 To tblHP.Rows.Count - 1
                If I >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                RowHP = tblHP.Rows(I)
                sprITR2CoOwnerProp_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(RowHP("HPNo")) = True, "", RowHP("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(I, 1).Text = IIf(IsDBNull(RowHP("NameOfCowner")) = True, "", RowHP("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(RowHP("PANOfCowner")) = True, "", RowHP("PANOfCowner"))
                strPercent = IIf(IsDBNull(RowHP("SharePercent")) = True, 0, RowHP("SharePercent"))
                strPercent = strPercent.Replace("%", "").Trim()
                ' The share is stored as a fraction, so 25 becomes 0.25, written as text.
                sprITR2CoOwnerProp_Sheet1.Cells(I, 3).Text = (Val(strPercent) / 100)
            Next
        End If

        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        tblHP.Clear()
        tblHP = Connect.GetTable(strsql)

        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If tblHP.Rows.Count > 0 Then
            For I As Integer = 0 To tblHP.Rows.Count - 1
                If I >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                RowHP = tblHP.Rows(I)
                sprTenantDetails_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(RowHP("HPNo")) = True, "", RowHP("HPNo"))
                sprTenantDetails_Sheet1.Cells(I, 1).Text = IIf(IsDBNull(RowHP("NameOfTenant")) = True, "", RowHP("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(RowHP("PANOfTenant")) = True, "", RowHP("PANOfTenant"))
            Next
        End If

        ' Val turns the returned value into a number, so non-numeric text shows as 0.
        strsql = "Select ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtArrearRent25B.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
    End Sub
End Class
