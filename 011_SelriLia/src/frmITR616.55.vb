' Loads one assessee's stored company details for one assessment year into three grids:
' reorganisation parties, key persons and shareholders. Each section sends a query through
' GetTable and copies the result's columns into grid cells row by row, adding grid rows as it
' goes. The four reorganisation queries share one grid, and each starts writing at the row where
' the previous one stopped. Country values of the form "name-code" are split into two cells. Any
' runtime error jumps to a handler that logs and reports it, leaving the grids as filled so far.
Option Strict Off
Option Explicit On

Imports GalreRenCommon
Imports System.Globalization.CultureInfo
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Math
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads intAssesseeNo and strAY, so both must be set before the call. Cells are overwritten
    ''' from row 0 and rows are never removed, so rows below the newly loaded data keep whatever
    ''' text they held before.
    ''' </summary>
    Private Sub FillCompanyDetails()
        ' If any query or cell write fails, control goes to ErrPart, and the rest of the method is
        ' skipped.
        On Error GoTo ErrPart
        Dim dttab As New DataTable
        Dim iRow As Integer, i As Integer
        Dim i1 As Integer
        Dim i2 As Integer

        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Amalgamated'"
        dttab = GetTable(strsql)
        For i = 0 To dttab.Rows.Count - 1
            ' The grid grows by one row whenever the row being written is at or past the last row.
            ' For example, with RowCount 5, writing row 4 raises it to 6, so a spare row always
            ' follows the data.
            If i >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
            sprBusiness_Sheet1.Cells(i, 0).Text = "amalgamating"
            ' A DBNull field becomes an empty cell. IIf evaluates both branches, which works here
            ' because reading the field itself does not fail on DBNull.
            sprBusiness_Sheet1.Cells(i, 1).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("PAN")), "", (dttab.Rows(i)("PAN"))))
            sprBusiness_Sheet1.Cells(i, 2).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("HoldingName")), "", (dttab.Rows(i)("HoldingName"))))
            sprBusiness_Sheet1.Cells(i, 3).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("HoldingAdd")), "", (dttab.Rows(i)("HoldingAdd"))))
            sprBusiness_Sheet1.Cells(i, 4).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("City")), "", (dttab.Rows(i)("City"))))
            sprBusiness_Sheet1.Cells(i, 5).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("State")), "", (dttab.Rows(i)("State"))))
            sprBusiness_Sheet1.Cells(i, 6).Text = CStr(IIf(IsDBNull(dttab.Rows(i)("Pin")), "", (dttab.Rows(i)("Pin"))))
        Next i

        ' After a For loop ends, its counter holds the end value plus one. Three rows leave i at
        ' 3, and zero rows leave it at 0, so i1 is the first free grid row.
        i1 = i

        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='amalgamating'"
        dttab.Clear()
        dttab = GetTable(strsql)
        For iRow = 0 To dttab.Rows.Count - 1
            ' i1 is both the grid row and the growth check, while iRow only indexes the result
            ' table.
            If i1 >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
            sprBusiness_Sheet1.Cells(i1, 0).Text = "Amalgamated"
            sprBusiness_Sheet1.Cells(i1, 1).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("PAN")), "", (dttab.Rows(iRow)("PAN"))))
            sprBusiness_Sheet1.Cells(i1, 2).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingName")), "", (dttab.Rows(iRow)("HoldingName"))))
            sprBusiness_Sheet1.Cells(i1, 3).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingAdd")), "", (dttab.Rows(iRow)("HoldingAdd"))))
            sprBusiness_Sheet1.Cells(i1, 4).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("City")), "", (dttab.Rows(iRow)("City"))))
            sprBusiness_Sheet1.Cells(i1, 5).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("State")), "", (dttab.Rows(iRow)("State"))))
            sprBusiness_Sheet1.Cells(i1, 6).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("Pin")), "", (dttab.Rows(iRow)("Pin"))))
            ' The grid row advances separately because it is offset by the rows already written
            ' above.
            i1 = i1 + 1

        Next iRow

        ' i2 carries the next free row into the third section, so that section appends rather than
        ' overwrites.
        i2 = i1

        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Demerged'"
        dttab.Clear()
        dttab = GetTable(strsql)
        For iRow = 0 To dttab.Rows.Count - 1
            If i2 >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
            sprBusiness_Sheet1.Cells(i2, 0).Text = "Demerged"
            sprBusiness_Sheet1.Cells(i2, 1).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("PAN")), "", (dttab.Rows(iRow)("PAN"))))
            sprBusiness_Sheet1.Cells(i2, 2).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingName")), "", (dttab.Rows(iRow)("HoldingName"))))
            sprBusiness_Sheet1.Cells(i2, 3).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingAdd")), "", (dttab.Rows(iRow)("HoldingAdd"))))
            sprBusiness_Sheet1.Cells(i2, 4).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("City")), "", (dttab.Rows(iRow)("City"))))
            sprBusiness_Sheet1.Cells(i2, 5).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("State")), "", (dttab.Rows(iRow)("State"))))
            sprBusiness_Sheet1.Cells(i2, 6).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("Pin")), "", (dttab.Rows(iRow)("Pin"))))
            i2 = i2 + 1

        Next iRow
        Dim iRow1 As Integer
        ' iRow1 continues the same running row count for the last reorganisation section.
        iRow1 = i2
        strsql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and CompanyDetails='Resulting'"
        dttab.Clear()
        dttab = GetTable(strsql)
        For iRow = 0 To dttab.Rows.Count - 1
            If iRow1 >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
            sprBusiness_Sheet1.Cells(iRow1, 0).Text = "Resulting"
            sprBusiness_Sheet1.Cells(iRow1, 1).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("PAN")), "", (dttab.Rows(iRow)("PAN"))))
            sprBusiness_Sheet1.Cells(iRow1, 2).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingName")), "", (dttab.Rows(iRow)("HoldingName"))))
            sprBusiness_Sheet1.Cells(iRow1, 3).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("HoldingAdd")), "", (dttab.Rows(iRow)("HoldingAdd"))))
            sprBusiness_Sheet1.Cells(iRow1, 4).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("City")), "", (dttab.Rows(iRow)("City"))))
            sprBusiness_Sheet1.Cells(iRow1, 5).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("State")), "", (dttab.Rows(iRow)("State"))))
            sprBusiness_Sheet1.Cells(iRow1, 6).Text = CStr(IIf(IsDBNull(dttab.Rows(iRow)("Pin")), "", (dttab.Rows(iRow)("Pin"))))
            iRow1 = iRow1 + 1

        Next iRow

        ' The key persons grid is independent, so its row index starts again at 0.
        dttab = New DataTable
        strsql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dttab = GetTable(strsql)
        For i = 0 To dttab.Rows.Count - 1
            If i >= sprKeyPersons_Sheet1.RowCount - 1 Then sprKeyPersons_Sheet1.RowCount += 1
            ' ToString turns a DBNull field into an empty string, so these sections need no
            ' IsDBNull check.
            sprKeyPersons_Sheet1.Cells(i, 0).Text = dttab.Rows(i)("KeyPersonName").ToString
            sprKeyPersons_Sheet1.Cells(i, 2).Text = dttab.Rows(i)("PAN").ToString
            ' Designation goes to column 1 and PAN to column 2, so the grid's column order differs
            ' from the order of these assignments.
            sprKeyPersons_Sheet1.Cells(i, 1).Text = dttab.Rows(i)("Designation").ToString
            sprKeyPersons_Sheet1.Cells(i, 3).Text = dttab.Rows(i)("Address").ToString
            sprKeyPersons_Sheet1.Cells(i, 4).Text = dttab.Rows(i)("City").ToString
            sprKeyPersons_Sheet1.Cells(i, 5).Text = dttab.Rows(i)("State").ToString
            sprKeyPersons_Sheet1.Cells(i, 6).Text = dttab.Rows(i)("Pincode").ToString
            sprKeyPersons_Sheet1.Cells(i, 7).Text = dttab.Rows(i)("DIN").ToString
            sprKeyPersons_Sheet1.Cells(i, 8).Text = dttab.Rows(i)("CountryName").ToString
            Dim s As String
            ' Only the text before the first hyphen and the text between the first and second
            ' hyphens are kept. For example, "India - 91" gives "India" and "91".
            If sprKeyPersons_Sheet1.Cells(i, 8).Text.Contains("-") Then
                s = sprKeyPersons_Sheet1.Cells(i, 8).Text
                sprKeyPersons_Sheet1.Cells(i, 8).Text = Trim(Split(s, "-")(0))
                sprKeyPersons_Sheet1.Cells(i, 9).Text = Trim(Split(s, "-")(1))
            Else
                ' A country value with no hyphen, including an empty one, is replaced by the fixed
                ' text "India-91" with code "91".
                sprKeyPersons_Sheet1.Cells(i, 8).Text = "India-91"
                sprKeyPersons_Sheet1.Cells(i, 9).Text = "91"
            End If
            sprKeyPersons_Sheet1.Cells(i, 10).Text = dttab.Rows(i)("ZipCode").ToString
        Next i

        strsql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dttab.Clear()
        dttab = GetTable(strsql)
        ' Shareholders fill their own grid from row 0 using the same growth rule.
        For i = 0 To dttab.Rows.Count - 1
            If i >= sprShareHolder_Sheet1.RowCount - 1 Then sprShareHolder_Sheet1.RowCount += 1
            sprShareHolder_Sheet1.Cells(i, 0).Text = dttab.Rows(i)("ShareHolderName").ToString
            sprShareHolder_Sheet1.Cells(i, 1).Text = dttab.Rows(i)("PAN").ToString
            sprShareHolder_Sheet1.Cells(i, 2).Text = dttab.Rows(i)("Address").ToString
            sprShareHolder_Sheet1.Cells(i, 3).Text = dttab.Rows(i)("City").ToString
            sprShareHolder_Sheet1.Cells(i, 4).Text = dttab.Rows(i)("State").ToString
            sprShareHolder_Sheet1.Cells(i, 5).Text = dttab.Rows(i)("Pincode").ToString
            ' Val reads the leading number and returns 0 for empty or non-numeric text, so "0.25"
            ' is shown as 25. With Option Strict Off, the resulting Double is converted to text
            ' implicitly.
            sprShareHolder_Sheet1.Cells(i, 6).Text = Val(dttab.Rows(i)("PercentageOfShare").ToString) * 100
            sprShareHolder_Sheet1.Cells(i, 7).Text = dttab.Rows(i)("CountryName").ToString
            Dim s As String
            ' Same split as for key persons, but into columns 7 and 8, with the zip code moved to
            ' column 9.
            If sprShareHolder_Sheet1.Cells(i, 7).Text.Contains("-") Then
                s = sprShareHolder_Sheet1.Cells(i, 7).Text
                sprShareHolder_Sheet1.Cells(i, 7).Text = Trim(Split(s, "-")(0))
                sprShareHolder_Sheet1.Cells(i, 8).Text = Trim(Split(s, "-")(1))
            Else
                sprShareHolder_Sheet1.Cells(i, 7).Text = "India-91"
                sprShareHolder_Sheet1.Cells(i, 8).Text = "91"
            End If

            sprShareHolder_Sheet1.Cells(i, 9).Text = dttab.Rows(i)("ZipCode").ToString
        Next i

ExitPart:
        Exit Sub
' Logs the error under the form and method name, then reports the collected errors.
ErrPart:
        Dim strErrorPart As String = "frmITR616 - FillCompanyDetails"
        ClsError.LogError(strErrorPart)
        ClsError.ReportErrors()
        ' Resume clears the error state and leaves through ExitPart, so a failure ends the method
        ' without rethrowing.
        Resume ExitPart
    End Sub
End Class
