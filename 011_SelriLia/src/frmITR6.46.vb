' Loads the saved Chapter VI-A deduction figures for the current assessee and assessment year into
' the form's spreadsheet grids. FillDeduction reads four tables in a fixed order: section 80-IA,
' section 80-IB, the 80-IC group and the general deduction list. It writes each into its own grid,
' then runs the deduction grid's change handler on the rows it filled. Any failure is logged and
' reported, and the method then exits.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices.Marshal
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillDeduction()
        ' A failure in any query or cell write jumps straight to the handler, so the sections
        ' after it stay unfilled.
        On Error GoTo err_Renamed
        'For Chapter VI A Section 80
        'SECTION 80 - IA
        Dim dt53 As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt53 = GetTable(strsql)
        ' Only the first matching row is read; null amounts become 0 so that CDbl never receives
        ' DBNull.
        If dt53.Rows.Count > 0 Then
            sprSch80IA_Sheet1.Cells(0, 2).Value = CDbl(IIf(IsDBNull(dt53.Rows(0)("AmtInfraStructure")) = True, 0, dt53.Rows(0)("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = CDbl(IIf(IsDBNull(dt53.Rows(0)("AmtTelecommunication")) = True, 0, dt53.Rows(0)("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = CDbl(IIf(IsDBNull(dt53.Rows(0)("AmtSEZ")) = True, 0, dt53.Rows(0)("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = CDbl(IIf(IsDBNull(dt53.Rows(0)("AmtPower")) = True, 0, dt53.Rows(0)("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = CDbl(IIf(IsDBNull(dt53.Rows(0)("AmtRevivalOfPower")) = True, 0, dt53.Rows(0)("AmtRevivalOfPower")))
        End If

        'section 80 - IB 
        Dim dt54 As New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt54 = GetTable(strsql)
        If dt54.Rows.Count > 0 Then
            ' The twelve 80-IB columns map one-to-one onto rows 0 to 11 of column 2, in this
            ' order.
            sprSch80IB_Sheet1.Cells(0, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtJammuKashmir")) = True, 0, dt54.Rows(0)("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtBackwordState")) = True, 0, dt54.Rows(0)("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtBackwordDistrict")) = True, 0, dt54.Rows(0)("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtMultiplexTheater")) = True, 0, dt54.Rows(0)("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtConvention")) = True, 0, dt54.Rows(0)("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtScientificResearch")) = True, 0, dt54.Rows(0)("AmtScientificResearch")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtMineralOil")) = True, 0, dt54.Rows(0)("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtHouseProjects")) = True, 0, dt54.Rows(0)("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtChainFacility")) = True, 0, dt54.Rows(0)("AmtChainFacility")))

            sprSch80IB_Sheet1.Cells(9, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtPackaging")) = True, 0, dt54.Rows(0)("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtTransportation")) = True, 0, dt54.Rows(0)("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(11, 2).Value = CDbl(IIf(IsDBNull(dt54.Rows(0)("AmtRuralHospital")) = True, 0, dt54.Rows(0)("AmtRuralHospital")))
        End If

        'Section-80 IC, E, EE, EEA, EEB, G, GGA, GGB, GGC, 
        Dim dt60 As New DataTable
        ' Unlike the other queries, AssesseeNo is compared as a quoted string here.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt60 = GetTable(strsql)
        If dt60.Rows.Count > 0 Then
            Dim k, intCount As Integer
            k = 0
            ' Grid row 3 is skipped while k counts data rows separately. With five data rows, grid
            ' rows 0, 1, 2 and 4 receive data rows 0 to 3.
            For intCount = 0 To dt60.Rows.Count - 1
                If intCount = 3 Then Continue For
                spr80ICIE_Sheet1.Cells(intCount, 3).Text = dt60.Rows(k)("DeductionAmt").ToString
                k = k + 1
            Next
        End If

        'Code for add Other deduction na 
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim intCount1 As Short
        intCount1 = 0
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' The grid grows one row whenever the write would reach its last row, so an empty
                ' row stays below the data. With RowCount 3, writing row 2 raises it to 4.
                If intCount1 >= sprDeduction_Sheet1.RowCount - 1 Then
                    sprDeduction_Sheet1.RowCount += 1
                End If
                ' Only the text before the first hyphen is kept, trimmed, so "80C - Insurance"
                ' becomes "80C".
                sprDeduction_Sheet1.Cells(intCount1, 0).Text = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction").ToString), "", dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim)
                sprDeduction_Sheet1.Cells(intCount1, 1).Text = IIf(IsDBNull(dt1.Rows(intM).Item("DedGrossAmt").ToString), 0, dt1.Rows(intM).Item("DedGrossAmt").ToString)
                sprDeduction_Sheet1.Cells(intCount1, 2).Text = IIf(IsDBNull(dt1.Rows(intM).Item("DeductibleAmt").ToString), 0, dt1.Rows(intM).Item("DeductibleAmt").ToString)
                intCount1 += 1
            Next
        End If

        ' Runs the grid's change handler with no sender or arguments, so its work reflects the
        ' rows just loaded.
        sprDeduction_Change(Nothing, Nothing)

L0:
        Exit Sub
err_Renamed:
        ' The context string names the form and method; after reporting, Resume L0 leaves the
        ' method cleanly.
        ClsError.LogError("frmITR6 - FillDeduction")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
