' Loads an assessee's saved deductions for the current assessment year from the database and shows
' them in the form's Schedule 80 spreadsheets. General deduction records fill one grid row each,
' and then the row-change handler is run. Single-row 80IA and 80IB records fill fixed cells in
' column 2, and 80IC records fill column 2 of their own grid. Every query is keyed by
' intAssesseeNo and strAY, and the strsql and dt1 variables, which are not declared here, are
' overwritten on each call.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports FarPoint.CalcEngine
Imports System.Math

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each section is written only when its query returns rows, so a grid whose section has no
    ''' saved data keeps whatever it held before.
    ''' </summary>
    Private Sub FillSchedule80Details()
        'Show the Ui for the Schedule 80

        Dim I As Integer
        Dim dtE1, dtSch80IA, dtSch80IB As DataTable
        ' Single quotes in strAY are doubled so the year can sit inside a SQL string literal,
        ' while the assessee number is inserted unquoted.
        strsql = "select Deduction,DedGrossAmt,DeductibleAmt from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        I = 0
        If dt1.Rows.Count > 0 Then

            For intM = 0 To dt1.Rows.Count - 1
                ' The grid grows one row at a time when records outnumber its rows; this method
                ' never shrinks it, so extra rows from an earlier, longer load keep their old
                ' contents.
                If I >= sprDeduction_Sheet1.RowCount Then

                    sprDeduction_Sheet1.RowCount += 1

                End If
                ' Only the trimmed text before the first hyphen is kept, so a stored "X -
                ' description" shows as "X".
                sprDeduction_Sheet1.Cells(I, 0).Text = dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim
                sprDeduction_Sheet1.Cells(I, 1).Text = Val(dt1.Rows(intM).Item("DedGrossAmt").ToString)
                sprDeduction_Sheet1.Cells(I, 2).Text = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString)
                I += 1
            Next
        End If
        ' Called with no sender or event arguments after every row is written, so the handler sees
        ' the complete list.
        sprDeduction_Change(Nothing, Nothing)
        dtSch80IA = New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("'", "''") & "'"
        dtSch80IA = GetTable(strsql)

        If dtSch80IA.Rows.Count > 0 Then
            ' A DBNull amount becomes 0, and only the first returned row is read, with each column
            ' mapped to a fixed grid row.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtSch80IA.Rows(0)("AmtInfraStructure")) = True, 0, dtSch80IA.Rows(0)("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtSch80IA.Rows(0)("AmtTelecommunication")) = True, 0, dtSch80IA.Rows(0)("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtSch80IA.Rows(0)("AmtSEZ")) = True, 0, dtSch80IA.Rows(0)("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtSch80IA.Rows(0)("AmtPower")) = True, 0, dtSch80IA.Rows(0)("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtSch80IA.Rows(0)("AmtRevivalOfPower")) = True, 0, dtSch80IA.Rows(0)("AmtRevivalOfPower")))
        End If

        dtSch80IB = New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("'", "''") & "'"
        dtSch80IB = GetTable(strsql)
        If dtSch80IB.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtJammuKashmir")) = True, 0, dtSch80IB.Rows(0)("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtBackwordState")) = True, 0, dtSch80IB.Rows(0)("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtBackwordDistrict")) = True, 0, dtSch80IB.Rows(0)("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtMultiplexTheater")) = True, 0, dtSch80IB.Rows(0)("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtConvention")) = True, 0, dtSch80IB.Rows(0)("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtMineralOil")) = True, 0, dtSch80IB.Rows(0)("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtHouseProjects")) = True, 0, dtSch80IB.Rows(0)("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtChainFacility")) = True, 0, dtSch80IB.Rows(0)("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtPackaging")) = True, 0, dtSch80IB.Rows(0)("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtTransportation")) = True, 0, dtSch80IB.Rows(0)("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtSch80IB.Rows(0)("AmtRuralHospital")) = True, 0, dtSch80IB.Rows(0)("AmtRuralHospital")))
        End If

        dtE1 = New DataTable
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtE1 = GetTable(strsql)
        If dtE1.Rows.Count > 0 Then
            Dim I1 As Integer = 0

            For I = 0 To dtE1.Rows.Count - 1
                If I = 3 Then Continue For

                spr80ICIE_Sheet1.Cells(I, 2).Text = dtE1.Rows(I1)("DeductionAmt").ToString
                I1 += 1
            Next
        End If

    End Sub
End Class
