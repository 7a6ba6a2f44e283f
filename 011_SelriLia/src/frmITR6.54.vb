' Loads an assessee's organisation, key-person and shareholder rows from the database into three
' grids on this form. The rows are selected by the form-level values intAssesseeNo and strAY, and
' each query is built in the shared strsql field and run through Connect.GetTable. The business
' grid is filled by four queries in a fixed order, and each block starts at the row where the
' previous one stopped, so the groups appear stacked one after another. Key persons and
' shareholders each go into their own grid, starting at row 0. Any runtime error stops the fill
' where it is, and the error is logged and reported instead of raised.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This method only writes cell text. Rows past the last one written are left as they were, and
    ''' columns are addressed by fixed index, so each sheet's column layout must match these
    ''' positions.
    ''' </summary>
    Private Sub FillCompanyDetails()

        ' Any error, whether from a query or from a column name missing in a result, jumps to
        ' err_Renamed, so the grids may be left partly filled.
        On Error GoTo err_Renamed
        Dim dtBusiness As New DataTable
        ' Single quotes and backslashes in strAY are doubled so the value stays inside the quoted
        ' literal, while intAssesseeNo goes in unquoted as a number.
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and CompanyDetails='Amalgamated'"
        dtBusiness = Connect.GetTable(strsql)
        Dim i As Integer
        Dim intamalgamatingRow As Integer
        Dim intDemergedRow As Integer
        Dim ints As Integer
        For i = 0 To dtBusiness.Rows.Count - 1
            ' The grid grows whenever the row about to be written is its last row, which keeps one
            ' empty row below the data. For example, with RowCount 1, writing row 0 first raises
            ' RowCount to 2.
            If i >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(i, 0).Text = "amalgamating"
            ' IIf turns a database null into an empty string; a non-null value is passed as an
            ' object and converted to text on assignment.
            sprBusiness_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprBusiness_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingName")) = True, "", dtBusiness.Rows(i)("HoldingName"))
            sprBusiness_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingAdd")) = True, "", dtBusiness.Rows(i)("HoldingAdd"))
            sprBusiness_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprBusiness_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprBusiness_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pin")) = True, "", dtBusiness.Rows(i)("Pin"))
        Next
        ' When a For loop finishes, i holds one past its last value, which is the number of rows
        ' read, or 0 if the query returned none. For example, three rows fill rows 0 to 2, and the
        ' next group starts at row 3.
        intamalgamatingRow = i
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and CompanyDetails='amalgamating'"
        ' The previous table's rows are emptied before the reference is replaced by the next
        ' query's result.
        dtBusiness.Clear()
        dtBusiness = Connect.GetTable(strsql)
        For i = 0 To dtBusiness.Rows.Count - 1
            ' The same spare-row rule applies here, but it is tested against the running row
            ' counter rather than i, because this group's rows are offset by the size of the first
            ' group.
            If intamalgamatingRow >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            ' Column 0 gets a fixed label for the group, taken from the literal here rather than
            ' from the CompanyDetails value that was queried.
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 0).Text = "Amalgamated"
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingName")) = True, "", dtBusiness.Rows(i)("HoldingName"))
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingAdd")) = True, "", dtBusiness.Rows(i)("HoldingAdd"))
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprBusiness_Sheet1.Cells(intamalgamatingRow, 6).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pin")) = True, "", dtBusiness.Rows(i)("Pin"))
            ' The counter advances once per row, so after the loop it points at the first free row
            ' for the next block.
            intamalgamatingRow = intamalgamatingRow + 1
        Next
        intDemergedRow = intamalgamatingRow
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and CompanyDetails='Demerged'"
        dtBusiness.Clear()
        dtBusiness = Connect.GetTable(strsql)
        For i = 0 To dtBusiness.Rows.Count - 1
            If intDemergedRow >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(intDemergedRow, 0).Text = "Demerged"
            sprBusiness_Sheet1.Cells(intDemergedRow, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprBusiness_Sheet1.Cells(intDemergedRow, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingName")) = True, "", dtBusiness.Rows(i)("HoldingName"))
            sprBusiness_Sheet1.Cells(intDemergedRow, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingAdd")) = True, "", dtBusiness.Rows(i)("HoldingAdd"))
            sprBusiness_Sheet1.Cells(intDemergedRow, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprBusiness_Sheet1.Cells(intDemergedRow, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprBusiness_Sheet1.Cells(intDemergedRow, 6).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pin")) = True, "", dtBusiness.Rows(i)("Pin"))
            intDemergedRow = intDemergedRow + 1
        Next
        ' ints carries the running position forward so the Resulting rows follow directly after
        ' the Demerged ones.
        ints = intDemergedRow
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and CompanyDetails='Resulting'"
        dtBusiness.Clear()
        dtBusiness = Connect.GetTable(strsql)
        For i = 0 To dtBusiness.Rows.Count - 1
            If ints >= sprBusiness_Sheet1.RowCount - 1 Then
                sprBusiness_Sheet1.RowCount += 1
            End If
            sprBusiness_Sheet1.Cells(ints, 0).Text = "Resulting"
            sprBusiness_Sheet1.Cells(ints, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprBusiness_Sheet1.Cells(ints, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingName")) = True, "", dtBusiness.Rows(i)("HoldingName"))
            sprBusiness_Sheet1.Cells(ints, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("HoldingAdd")) = True, "", dtBusiness.Rows(i)("HoldingAdd"))
            sprBusiness_Sheet1.Cells(ints, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprBusiness_Sheet1.Cells(ints, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprBusiness_Sheet1.Cells(ints, 6).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pin")) = True, "", dtBusiness.Rows(i)("Pin"))
            ints = ints + 1
        Next

        'Fill Key Persons and share holder

        dtBusiness = New DataTable
        ' Key persons go into their own grid, so numbering restarts at row 0, and i serves as both
        ' the table index and the grid row.
        strsql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' "
        dtBusiness = Connect.GetTable(strsql)
        For i = 0 To dtBusiness.Rows.Count - 1
            If i >= sprKeyPersons_Sheet1.RowCount - 1 Then
                sprKeyPersons_Sheet1.RowCount += 1
            End If
            ' The write order differs from the column order in this grid: Designation is column 1,
            ' PAN is column 2 and DIN is column 7.
            sprKeyPersons_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtBusiness.Rows(i)("KeyPersonName")) = True, "", dtBusiness.Rows(i)("KeyPersonName"))
            sprKeyPersons_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprKeyPersons_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Designation")) = True, "", dtBusiness.Rows(i)("Designation"))
            sprKeyPersons_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Address")) = True, "", dtBusiness.Rows(i)("Address"))
            sprKeyPersons_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprKeyPersons_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprKeyPersons_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pincode")) = True, "", dtBusiness.Rows(i)("Pincode"))
            sprKeyPersons_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtBusiness.Rows(i)("DIN")) = True, "", dtBusiness.Rows(i)("DIN"))
        Next
        ' A new table is fetched into the same variable, replacing the key-person rows, which have
        ' already been copied into their grid.
        strsql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' "
        dtBusiness.Clear()
        dtBusiness = Connect.GetTable(strsql)

        For i = 0 To dtBusiness.Rows.Count - 1
            ' Shareholders follow the same spare-row rule, indexed by i from row 0 of their own
            ' grid.
            If i >= sprShareHolder_Sheet1.RowCount - 1 Then
                sprShareHolder_Sheet1.RowCount += 1
            End If
            sprShareHolder_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtBusiness.Rows(i)("ShareHolderName")) = True, "", dtBusiness.Rows(i)("ShareHolderName"))
            sprShareHolder_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtBusiness.Rows(i)("PAN")) = True, "", dtBusiness.Rows(i)("PAN"))
            sprShareHolder_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Address")) = True, "", dtBusiness.Rows(i)("Address"))
            sprShareHolder_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtBusiness.Rows(i)("City")) = True, "", dtBusiness.Rows(i)("City"))
            sprShareHolder_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtBusiness.Rows(i)("State")) = True, "", dtBusiness.Rows(i)("State"))
            sprShareHolder_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtBusiness.Rows(i)("Pincode")) = True, "", dtBusiness.Rows(i)("Pincode"))
            ' If, unlike IIf, evaluates only the chosen branch, so the multiplication is never
            ' attempted on a database null. The stored value is scaled by 100 for display; for
            ' example, 0.25 shows as 25.
            sprShareHolder_Sheet1.Cells(i, 6).Text = If(IsDBNull(dtBusiness.Rows(i)("PercentageOfShare")) = True, "", CStr(dtBusiness.Rows(i)("PercentageOfShare") * 100))
        Next

exit_Renamed:
        Exit Sub
err_Renamed:
        ' The error is logged under this form and method name and then reported. Resume
        ' exit_Renamed then leaves the sub and clears the error state, while rows written before
        ' the failure stay in the grids.
        ClsError.LogError("frmITR6 - FillCompanyDetails")
        ClsError.ReportErrors()
        Resume exit_Renamed
    End Sub
End Class
