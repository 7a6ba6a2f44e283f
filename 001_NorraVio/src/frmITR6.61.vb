' Loads the saved business-organisation, key-person and shareholder records for the current
' intAssesseeNo and strAY, and writes them into three spreadsheet grids on the form. The business
' grid is filled in four passes, one for each CompanyDetails value. Each pass starts at the row
' where the previous one stopped, so the groups appear stacked in query order. The key-person and
' shareholder grids each start at row 0. A grid grows by one row only when the next write reaches
' its last row, and each country value is split into a name column and a dialling-code column.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query goes through the shared strsql field and Connect.GetTable. Nothing here clears
    ''' the grids first, so cells below the last written row keep whatever text they already held.
    ''' </summary>
    Private Sub FillCompanyDetails()
        Dim dt As New DataTable()
        Dim i As Integer
        Dim amalgamatedRow As Integer
        Dim amalgamatingrow As Integer
        Dim DemergedRow As Integer
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Amalgamated'"
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' A row is added only when the target index has reached the grid's last row. With
            ' RowCount 3, rows 0 and 1 are written as they are, and writing row 2 raises RowCount
            ' to 4. This leaves one spare row after the data.
            If i < sprBusiness_Sheet1.RowCount - 1 Then

            Else
                With sprBusiness_Sheet1
                    .RowCount += 1
                End With
            End If
            ' Column 0 holds the group label. Columns 1 to 6 copy PAN, name, address, city, state
            ' and pin, and IIf turns a DBNull into empty text.
            sprBusiness_Sheet1.Cells(i, 0).Text = "amalgamating"
            sprBusiness_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
            sprBusiness_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingName")), "", dt.Rows(i).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingAdd")), "", dt.Rows(i).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
            sprBusiness_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
            sprBusiness_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("Pin")), "", dt.Rows(i).Item("Pin"))


        Next
        ' When a VB For loop finishes, i is one past the last index, so this equals the number of
        ' rows returned. With 3 rows, rows 0 to 2 are filled and the next group starts at row 3.
        ' With 0 rows, the body never runs, i stays 0 and the next group starts at the top.
        amalgamatedRow = i
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='amalgamating'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' The growth test uses the running row index instead of the loop counter, because this
            ' group's rows are offset below the first group.
            If amalgamatedRow < sprBusiness_Sheet1.RowCount - 1 Then

            Else
                With sprBusiness_Sheet1
                    .RowCount += 1
                End With
            End If
            sprBusiness_Sheet1.Cells(amalgamatedRow, 0).Text = "Amalgamated"
            sprBusiness_Sheet1.Cells(amalgamatedRow, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
            sprBusiness_Sheet1.Cells(amalgamatedRow, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingName")), "", dt.Rows(i).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(amalgamatedRow, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingAdd")), "", dt.Rows(i).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(amalgamatedRow, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
            sprBusiness_Sheet1.Cells(amalgamatedRow, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
            sprBusiness_Sheet1.Cells(amalgamatedRow, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("Pin")), "", dt.Rows(i).Item("Pin"))

            ' The row index is advanced after each record, so after the loop it points just past
            ' this group and the next group continues from there.
            amalgamatedRow = amalgamatedRow + 1
        Next
        ' The next group's starting row is handed on so that the groups never overlap.
        amalgamatingrow = amalgamatedRow
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Demerged'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If amalgamatingrow < sprBusiness_Sheet1.RowCount - 1 Then

            Else
                With sprBusiness_Sheet1
                    .RowCount += 1
                End With
            End If
            sprBusiness_Sheet1.Cells(amalgamatingrow, 0).Text = "Demerged"
            sprBusiness_Sheet1.Cells(amalgamatingrow, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
            sprBusiness_Sheet1.Cells(amalgamatingrow, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingName")), "", dt.Rows(i).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(amalgamatingrow, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingAdd")), "", dt.Rows(i).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(amalgamatingrow, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
            sprBusiness_Sheet1.Cells(amalgamatingrow, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
            sprBusiness_Sheet1.Cells(amalgamatingrow, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("Pin")), "", dt.Rows(i).Item("Pin"))
            amalgamatingrow = amalgamatingrow + 1
        Next
        ' The last group continues from the row after the previous group.
        DemergedRow = amalgamatingrow
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Resulting'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If DemergedRow < sprBusiness_Sheet1.RowCount - 1 Then

            Else
                With sprBusiness_Sheet1
                    .RowCount += 1
                End With
            End If
            sprBusiness_Sheet1.Cells(DemergedRow, 0).Text = "Resulting"
            sprBusiness_Sheet1.Cells(DemergedRow, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
            sprBusiness_Sheet1.Cells(DemergedRow, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingName")), "", dt.Rows(i).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(DemergedRow, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("HoldingAdd")), "", dt.Rows(i).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(DemergedRow, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
            sprBusiness_Sheet1.Cells(DemergedRow, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
            sprBusiness_Sheet1.Cells(DemergedRow, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("Pin")), "", dt.Rows(i).Item("Pin"))
            DemergedRow = DemergedRow + 1
        Next


        Dim strcountryCode As String
        ' A new table is created here, so the key-person query does not reuse the business
        ' results.
        dt = New DataTable
        strsql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dt = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1


            ' Key persons start at row 0, independently of the business grid, and use the same
            ' rule of keeping one spare row.
            If i < sprKeyPersons_Sheet1.RowCount - 1 Then

            Else
                With sprKeyPersons_Sheet1
                    .RowCount += 1
                End With
            End If
            sprKeyPersons_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("KeyPersonName").ToString
            ' The grid's column order differs from the query's order: name is column 0,
            ' designation column 1 and PAN column 2.
            sprKeyPersons_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("PAN").ToString
            sprKeyPersons_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("Designation").ToString
            sprKeyPersons_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("Address").ToString
            sprKeyPersons_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("City").ToString
            sprKeyPersons_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("State").ToString
            sprKeyPersons_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("Pincode").ToString
            sprKeyPersons_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("DIN").ToString
            sprKeyPersons_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("CountryName").ToString
            ' A value such as "India - 91" is split on the dash. The trimmed parts "India" and
            ' "91" go to columns 8 and 9. Only the first two pieces are used, so any text after a
            ' second dash is dropped.
            If sprKeyPersons_Sheet1.Cells(i, 8).Text.Contains("-") Then
                strcountryCode = sprKeyPersons_Sheet1.Cells(i, 8).Text
                sprKeyPersons_Sheet1.Cells(i, 8).Text = Trim(Split(strcountryCode, "-")(0))
                sprKeyPersons_Sheet1.Cells(i, 9).Text = Trim(Split(strcountryCode, "-")(1))
            Else
                ' This branch runs whenever the stored value has no dash, including an empty value
                ' from a DBNull, whose ToString gives empty text. It writes the literal text
                ' "India-91" and the code 91.
                sprKeyPersons_Sheet1.Cells(i, 8).Text = "India-91"
                sprKeyPersons_Sheet1.Cells(i, 9).Text = "91"
            End If
            ' ZipCode is copied separately from Pincode, in column 10.
            sprKeyPersons_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("ZipCode").ToString
        Next


        Dim strShareHName As String
        strsql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dt.Clear()
        ' The shareholder grid also starts at row 0, with the same one-spare-row growth.
        dt = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1

            If i < sprShareHolder_Sheet1.RowCount - 1 Then

            Else
                With sprShareHolder_Sheet1
                    .RowCount += 1
                End With
            End If

            sprShareHolder_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ShareHolderName").ToString
            sprShareHolder_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("PAN").ToString
            sprShareHolder_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("Address").ToString
            sprShareHolder_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("City").ToString
            sprShareHolder_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("State").ToString
            sprShareHolder_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("Pincode").ToString
            ' The stored fraction is scaled to a percentage, so 0.25 is shown as 25. Val returns 0
            ' for empty or non-numeric text, so such a value is shown as 0.
            sprShareHolder_Sheet1.Cells(i, 6).Text = (Val(dt.Rows(i).Item("PercentageOfShare").ToString)) * 100
            sprShareHolder_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("CountryName").ToString
            ' The same country split is used as for key persons, here with columns 7 and 8. A
            ' value without a dash falls back to "India-91" and 91.
            If sprShareHolder_Sheet1.Cells(i, 7).Text.Contains("-") Then
                strShareHName = sprShareHolder_Sheet1.Cells(i, 7).Text
                sprShareHolder_Sheet1.Cells(i, 7).Text = Trim(Split(strShareHName, "-")(0))
                sprShareHolder_Sheet1.Cells(i, 8).Text = Trim(Split(strShareHName, "-")(1))
            Else
                sprShareHolder_Sheet1.Cells(i, 7).Text = "India-91"
                sprShareHolder_Sheet1.Cells(i, 8).Text = "91"
            End If
            ' ZipCode goes to column 9, after the dialling-code column.
            sprShareHolder_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("ZipCode").ToString
        Next


    End Sub


End Class
