' Loads the saved deduction figures for the current assessee and assessment year from four tables
' and writes them into the deduction spreadsheet grids. The query keys come from the shared
' intAssesseeNo and strAY values. Each query is built in the shared strsql and run through
' GetTable. The Deduction table's rows are also kept in dt1. The method then runs the sprDeduction
' change handler, and any runtime error is logged and reported through a single error exit.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "DECLARATION"
    ''' <summary>
    ''' Holds the Deduction rows last loaded by FillDeduction and stays set after that method
    ''' returns.
    ''' </summary>
    Dim dt1 As DataTable

#End Region

#Region "ENTITY INCOME"
    
    

    Private Sub FillDeduction()
        ' On any runtime error, control jumps to ERR1, which logs and reports it and then exits,
        ' so grids after the failing step are left unfilled.
        On Error GoTo ERR1
        Dim dt As New DataTable
        ' Single quotes in strAY are doubled so the year stays one SQL string literal, while the
        ' numeric assessee number is inserted unquoted.
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY.ToString(), "'", "''") & "'"
        dt = GetTable(strsql)

        ' Only the first returned row is read; with no rows, the grid cells keep whatever values
        ' they already held.
        If dt.Rows.Count > 0 Then
            ' A DBNull column becomes 0, and Val turns the stored value into a Double, so a null
            ' amount shows as 0.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt.Rows(0).Item("AmtInfraStructure")) = True, 0, dt.Rows(0).Item("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt.Rows(0).Item("AmtTelecommunication")) = True, 0, dt.Rows(0).Item("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt.Rows(0).Item("AmtSEZ")) = True, 0, dt.Rows(0).Item("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt.Rows(0).Item("AmtPower")) = True, 0, dt.Rows(0).Item("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt.Rows(0).Item("AmtRevivalOfPower")) = True, 0, dt.Rows(0).Item("AmtRevivalOfPower")))
        End If

        Dim dt2 As New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY.ToString(), "'", "''") & "'"
        dt2 = GetTable(strsql)

        If dt2.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtJammuKashmir")) = True, 0, dt2.Rows(0).Item("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtBackwordState")) = True, 0, dt2.Rows(0).Item("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtBackwordDistrict")) = True, 0, dt2.Rows(0).Item("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtMultiplexTheater")) = True, 0, dt2.Rows(0).Item("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtConvention")) = True, 0, dt2.Rows(0).Item("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtScientificResearch")) = True, 0, dt2.Rows(0).Item("AmtScientificResearch")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtMineralOil")) = True, 0, dt2.Rows(0).Item("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtHouseProjects")) = True, 0, dt2.Rows(0).Item("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtChainFacility")) = True, 0, dt2.Rows(0).Item("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtPackaging")) = True, 0, dt2.Rows(0).Item("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtTransportation")) = True, 0, dt2.Rows(0).Item("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtRuralHospital")) = True, 0, dt2.Rows(0).Item("AmtRuralHospital")))
        End If

        Dim dt3 As New DataTable
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        dt3 = GetTable(strsql)
        If dt3.Rows.Count > 0 Then
            Dim intCounter As Integer = 0
            ' Grid row 3 is skipped and intCounter tracks the data row separately, so with 5 data
            ' rows, grid rows 0, 1, 2 and 4 receive data rows 0 to 3.
            For introw As Integer = 0 To dt3.Rows.Count - 1
                If introw = 3 Then
                    Continue For
                End If
                spr80ICIE_Sheet1.Cells(introw, 3).Text = dt3.Rows(intCounter).Item("DeductionAmt").ToString
                intCounter += 1
            Next
        End If

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim introwCount As Integer = 0
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Keeps one spare row after the last filled one; for example, with RowCount 3,
                ' writing row 2 raises RowCount to 4.
                If introwCount >= sprDeduction_Sheet1.RowCount - 1 Then
                    sprDeduction_Sheet1.RowCount += 1
                End If
                ' Keeps only the text before the first hyphen, trimmed, so "ABC - details" is
                ' shown as "ABC".
                sprDeduction_Sheet1.Cells(introwCount, 0).Text = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction").ToString), "", dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim)
                sprDeduction_Sheet1.Cells(introwCount, 1).Text = Val(dt1.Rows(intM).Item("DedGrossAmt").ToString)
                ' The deductible column is filled only when the first row of dtTaxDetails has a
                ' positive DeductibleAmtTotal; otherwise column 2 is left unchanged.
                If Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) > 0 Then
                    sprDeduction_Sheet1.Cells(introwCount, 2).Text = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString)
                End If
                introwCount += 1
            Next
        End If
        ' Runs the grid's change handler directly, with no sender or event data, so dependent
        ' figures are recomputed from the loaded values.
        sprDeduction_Change(Nothing, Nothing)

EXIT1:
        Exit Sub
ERR1:
        ' Records the failing method's name before showing the error to the user.
        LogError("frmITR616 - FillDeduction")
        ReportErrors()
        Resume EXIT1
    End Sub
#End Region

End Class
