' Loads one assessee's saved business-reorganisation, key-person and shareholder records for one
' assessment year into three grid sheets on the form. FillCompanyDetails runs four filtered
' queries on BusinessOrganisation and writes their rows one after another into sprBusiness_Sheet1.
' It carries the next free row from each block to the next so the blocks stack without gaps. It
' then fills sprKeyPersons_Sheet1 and sprShareHolder_Sheet1 from their own tables, each starting
' at row 0. Every query is filtered by the form-level intAssesseeNo and strAY, which must hold the
' wanted assessee and year before the call.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillCompanyDetails()
        Dim DtTeb1 As New DataTable
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Amalgamated'"
        DtTeb1 = Connect.GetTable(strsql)
        ' These four counters carry one running sheet row through the business blocks, and
        ' amalgamating also serves as the row index into each query result.
        Dim amalgamating As Integer
        Dim amalgamated As Integer
        Dim demerged As Integer
        Dim resulting As Integer
        ' When this loop finishes, VB leaves amalgamating at Rows.Count. For example, 3 rows fill
        ' sheet rows 0 to 2 and leave 3, which becomes the next block's start row. With no rows
        ' the loop body never runs and the value stays 0.
        For amalgamating = 0 To DtTeb1.Rows.Count - 1
            ' A row is added once the write position reaches the last existing row, so written
            ' rows are always followed by a spare one. For example, RowCount 3 and index 2 grows
            ' the sheet to 4 rows.
            If amalgamating >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(amalgamating, 0).Text = "amalgamating"
            ' IIf evaluates both branches and then picks one, and a DBNull column is shown as
            ' empty text.
            sprBusiness_Sheet1.Cells(amalgamating, 1).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("PAN")), "", DtTeb1.Rows(amalgamating).Item("PAN"))
            sprBusiness_Sheet1.Cells(amalgamating, 2).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingName")), "", DtTeb1.Rows(amalgamating).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(amalgamating, 3).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingAdd")), "", DtTeb1.Rows(amalgamating).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(amalgamating, 4).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("City")), "", DtTeb1.Rows(amalgamating).Item("City"))
            sprBusiness_Sheet1.Cells(amalgamating, 5).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("State")), "", DtTeb1.Rows(amalgamating).Item("State"))
            sprBusiness_Sheet1.Cells(amalgamating, 6).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("Pin")), "", DtTeb1.Rows(amalgamating).Item("Pin"))
            ' This column has no DBNull test, but DBNull.ToString yields empty text. Sheet columns
            ' 7 to 9 are left as they were.
            sprBusiness_Sheet1.Cells(amalgamating, 10).Text = DtTeb1.Rows(amalgamating).Item("DateOfBusinessOrg").ToString
        Next
        amalgamated = amalgamating
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='amalgamating'"
        DtTeb1.Clear()
        DtTeb1 = Connect.GetTable(strsql)
        ' From here amalgamating only indexes the new result, while amalgamated is the sheet row
        ' and is advanced by hand after each write.
        For amalgamating = 0 To DtTeb1.Rows.Count - 1
            If amalgamated >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(amalgamated, 0).Text = "Amalgamated"
            sprBusiness_Sheet1.Cells(amalgamated, 1).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("PAN")), "", DtTeb1.Rows(amalgamating).Item("PAN"))
            sprBusiness_Sheet1.Cells(amalgamated, 2).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingName")), "", DtTeb1.Rows(amalgamating).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(amalgamated, 3).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingAdd")), "", DtTeb1.Rows(amalgamating).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(amalgamated, 4).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("City")), "", DtTeb1.Rows(amalgamating).Item("City"))
            sprBusiness_Sheet1.Cells(amalgamated, 5).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("State")), "", DtTeb1.Rows(amalgamating).Item("State"))
            sprBusiness_Sheet1.Cells(amalgamated, 6).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("Pin")), "", DtTeb1.Rows(amalgamating).Item("Pin"))
            sprBusiness_Sheet1.Cells(amalgamated, 10).Text = DtTeb1.Rows(amalgamating).Item("DateOfBusinessOrg").ToString
            amalgamated += 1
        Next
        ' The next block starts where this one stopped. For example, 2 rows from the first query
        ' and 3 from the second put the first of these rows at sheet row 5.
        demerged = amalgamated
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Demerged'"
        DtTeb1.Clear()
        DtTeb1 = Connect.GetTable(strsql)
        For amalgamating = 0 To DtTeb1.Rows.Count - 1
            If demerged >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(demerged, 0).Text = "Demerged"
            sprBusiness_Sheet1.Cells(demerged, 1).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("PAN")), "", DtTeb1.Rows(amalgamating).Item("PAN"))
            sprBusiness_Sheet1.Cells(demerged, 2).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingName")), "", DtTeb1.Rows(amalgamating).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(demerged, 3).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingAdd")), "", DtTeb1.Rows(amalgamating).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(demerged, 4).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("City")), "", DtTeb1.Rows(amalgamating).Item("City"))
            sprBusiness_Sheet1.Cells(demerged, 5).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("State")), "", DtTeb1.Rows(amalgamating).Item("State"))
            sprBusiness_Sheet1.Cells(demerged, 6).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("Pin")), "", DtTeb1.Rows(amalgamating).Item("Pin"))
            sprBusiness_Sheet1.Cells(demerged, 10).Text = DtTeb1.Rows(amalgamating).Item("DateOfBusinessOrg").ToString
            demerged += 1
        Next
        ' Same stacking as above: this block begins right after the last row written by the
        ' previous one.
        resulting = demerged
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Resulting'"
        DtTeb1.Clear()
        DtTeb1 = Connect.GetTable(strsql)
        For amalgamating = 0 To DtTeb1.Rows.Count - 1
            If resulting >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(resulting, 0).Text = "Resulting"
            sprBusiness_Sheet1.Cells(resulting, 1).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("PAN")), "", DtTeb1.Rows(amalgamating).Item("PAN"))
            sprBusiness_Sheet1.Cells(resulting, 2).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingName")), "", DtTeb1.Rows(amalgamating).Item("HoldingName"))
            sprBusiness_Sheet1.Cells(resulting, 3).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("HoldingAdd")), "", DtTeb1.Rows(amalgamating).Item("HoldingAdd"))
            sprBusiness_Sheet1.Cells(resulting, 4).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("City")), "", DtTeb1.Rows(amalgamating).Item("City"))
            sprBusiness_Sheet1.Cells(resulting, 5).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("State")), "", DtTeb1.Rows(amalgamating).Item("State"))
            sprBusiness_Sheet1.Cells(resulting, 6).Text = IIf(IsDBNull(DtTeb1.Rows(amalgamating).Item("Pin")), "", DtTeb1.Rows(amalgamating).Item("Pin"))
            sprBusiness_Sheet1.Cells(resulting, 10).Text = DtTeb1.Rows(amalgamating).Item("DateOfBusinessOrg").ToString
            resulting += 1
        Next

        ' Key persons use a fresh table and their own index i, so they start at row 0 of their own
        ' sheet.
        DtTeb1 = New DataTable
        strsql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        DtTeb1 = Connect.GetTable(strsql)
        Dim i As Integer
        For i = 0 To DtTeb1.Rows.Count - 1
            If i >= sprKeyPersons_Sheet1.RowCount - 1 Then
                sprKeyPersons_Sheet1.RowCount += 1
            End If
            ' Sheet columns are not filled in table order: name goes to 0, designation to 1, PAN
            ' to 2, and then address through DIN to 3 to 7.
            sprKeyPersons_Sheet1.Cells(i, 0).Text = DtTeb1.Rows(i).Item("KeyPersonName").ToString
            sprKeyPersons_Sheet1.Cells(i, 2).Text = DtTeb1.Rows(i).Item("PAN").ToString
            sprKeyPersons_Sheet1.Cells(i, 1).Text = DtTeb1.Rows(i).Item("Designation").ToString
            sprKeyPersons_Sheet1.Cells(i, 3).Text = DtTeb1.Rows(i).Item("Address").ToString
            sprKeyPersons_Sheet1.Cells(i, 4).Text = DtTeb1.Rows(i).Item("City").ToString
            sprKeyPersons_Sheet1.Cells(i, 5).Text = DtTeb1.Rows(i).Item("State").ToString
            sprKeyPersons_Sheet1.Cells(i, 6).Text = DtTeb1.Rows(i).Item("Pincode").ToString
            sprKeyPersons_Sheet1.Cells(i, 7).Text = DtTeb1.Rows(i).Item("DIN").ToString
            sprKeyPersons_Sheet1.Cells(i, 8).Text = DtTeb1.Rows(i).Item("CountryName").ToString
            ' CountryName is split on "-" into a country part and a code part. For example,
            ' "India-91" gives "India" in column 8 and "91" in column 9. Only the first two pieces
            ' are used, each trimmed.
            If sprKeyPersons_Sheet1.Cells(i, 8).Text.Contains("-") Then
                Dim ss As String = sprKeyPersons_Sheet1.Cells(i, 8).Text
                sprKeyPersons_Sheet1.Cells(i, 8).Text = Trim(Split(ss, "-")(0))
                sprKeyPersons_Sheet1.Cells(i, 9).Text = Trim(Split(ss, "-")(1))
            Else
                ' An empty or DBNull CountryName, or one without a dash, falls back to the India
                ' entry with code 91.
                sprKeyPersons_Sheet1.Cells(i, 8).Text = "India-91"
                sprKeyPersons_Sheet1.Cells(i, 9).Text = "91"
            End If
            sprKeyPersons_Sheet1.Cells(i, 10).Text = DtTeb1.Rows(i).Item("ZipCode").ToString
        Next
        ' Shareholders are read into the same variable and written from row 0 of their own sheet,
        ' using the same growth rule.
        strsql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        DtTeb1.Clear()
        DtTeb1 = Connect.GetTable(strsql)
        For i = 0 To DtTeb1.Rows.Count - 1
            If i >= sprShareHolder_Sheet1.RowCount - 1 Then
                sprShareHolder_Sheet1.RowCount += 1
            End If
            sprShareHolder_Sheet1.Cells(i, 0).Text = DtTeb1.Rows(i).Item("ShareHolderName").ToString
            sprShareHolder_Sheet1.Cells(i, 1).Text = DtTeb1.Rows(i).Item("PAN").ToString
            sprShareHolder_Sheet1.Cells(i, 2).Text = DtTeb1.Rows(i).Item("Address").ToString
            sprShareHolder_Sheet1.Cells(i, 3).Text = DtTeb1.Rows(i).Item("City").ToString
            sprShareHolder_Sheet1.Cells(i, 4).Text = DtTeb1.Rows(i).Item("State").ToString
            sprShareHolder_Sheet1.Cells(i, 5).Text = DtTeb1.Rows(i).Item("Pincode").ToString
            ' The stored share is scaled by 100 for display. For example, "0.25" shows as 25. Val
            ' returns 0 for text that does not start with a number.
            sprShareHolder_Sheet1.Cells(i, 6).Text = Val(DtTeb1.Rows(i).Item("PercentageOfShare").ToString) * 100
            sprShareHolder_Sheet1.Cells(i, 7).Text = DtTeb1.Rows(i).Item("CountryName").ToString
            ' Same country split as for key persons, but into columns 7 and 8, with the zip code
            ' in column 9.
            If sprShareHolder_Sheet1.Cells(i, 7).Text.Contains("-") Then
                Dim ss As String = sprShareHolder_Sheet1.Cells(i, 7).Text
                sprShareHolder_Sheet1.Cells(i, 7).Text = Trim(Split(ss, "-")(0))
                sprShareHolder_Sheet1.Cells(i, 8).Text = Trim(Split(ss, "-")(1))
            Else
                sprShareHolder_Sheet1.Cells(i, 7).Text = "India-91"
                sprShareHolder_Sheet1.Cells(i, 8).Text = "91"
            End If
            sprShareHolder_Sheet1.Cells(i, 9).Text = DtTeb1.Rows(i).Item("ZipCode").ToString
        Next

    End Sub


End Class
