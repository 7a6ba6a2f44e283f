' Loads a person's saved deduction figures for strAY from MySQL and writes them into four
' spreadsheet grids on the form. Every query filters on the shared intAssesseeNo and strAY fields
' and goes through GetTable. The general deduction list is written first and the grid's change
' handler is run on it. Then the 80IA, 80IB and 80IC grids are filled from their own tables.
Imports MySql.Data.MySqlClient

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cells are only overwritten where the queries return data, so rows without matching data keep
    ''' what they held before.
    ''' </summary>
    Private Sub FillSchedule80Details()
        'Sch VIA - Sec 80C to 80U
        strsql = "select Deduction,DedGrossAmt,DeductibleAmt from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySqlHelper.EscapeString(strAY.ToString) & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim inti As Short = 0
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Whenever the data has more rows than the grid, the grid grows by one row, so
                ' every returned deduction gets a row.
                If inti >= sprDeduction_Sheet1.RowCount Then
                    sprDeduction_Sheet1.RowCount = sprDeduction_Sheet1.RowCount + 1
                End If
                ' Only the trimmed text before the first hyphen is kept: "X - Y" shows as "X", and
                ' a value with no hyphen shows whole.
                sprDeduction_Sheet1.Cells(inti, 0).Text = dt1.Rows(intM).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                ' Val reads the leading number and gives 0 for empty or non-numeric text, so a
                ' NULL amount shows as 0.
                sprDeduction_Sheet1.Cells(inti, 1).Text = Val(dt1.Rows(intM).Item("DedGrossAmt").ToString)
                sprDeduction_Sheet1.Cells(inti, 2).Text = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString)

                inti = inti + 1
            Next
        End If

        ' The handler is called directly, with no sender or arguments, so that whatever it does
        ' after an edit also runs once for the loaded rows.
        sprDeduction_Change(Nothing, Nothing)

        '80IA
        Dim dt2A As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY.ToString) & "'"
        dt2A = GetTable(strsql)
        ' Only the first returned row is read, one amount per grid row 0 to 4 in column 2, and
        ' NULL is written as 0.
        If dt2A.Rows.Count > 0 Then
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt2A.Rows(0).Item("AmtInfraStructure")) = True, 0, dt2A.Rows(0).Item("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt2A.Rows(0).Item("AmtTelecommunication")) = True, 0, dt2A.Rows(0).Item("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt2A.Rows(0).Item("AmtSEZ")) = True, 0, dt2A.Rows(0).Item("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt2A.Rows(0).Item("AmtPower")) = True, 0, dt2A.Rows(0).Item("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt2A.Rows(0).Item("AmtRevivalOfPower")) = True, 0, dt2A.Rows(0).Item("AmtRevivalOfPower")))
        End If

        '80IB
        Dim dt2B As New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY.ToString) & "'"
        dt2B = GetTable(strsql)
        ' As with 80IA, only the first row is read, filling grid rows 0 to 10, and NULL is written
        ' as 0.
        If dt2B.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtJammuKashmir")) = True, 0, dt2B.Rows(0).Item("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtBackwordState")) = True, 0, dt2B.Rows(0).Item("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtBackwordDistrict")) = True, 0, dt2B.Rows(0).Item("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtMultiplexTheater")) = True, 0, dt2B.Rows(0).Item("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtConvention")) = True, 0, dt2B.Rows(0).Item("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtMineralOil")) = True, 0, dt2B.Rows(0).Item("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtHouseProjects")) = True, 0, dt2B.Rows(0).Item("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtChainFacility")) = True, 0, dt2B.Rows(0).Item("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtPackaging")) = True, 0, dt2B.Rows(0).Item("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtTransportation")) = True, 0, dt2B.Rows(0).Item("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dt2B.Rows(0).Item("AmtRuralHospital")) = True, 0, dt2B.Rows(0).Item("AmtRuralHospital")))
        End If

        'sec80ic ie
        Dim dt3 As New DataTable
        ' Unlike the queries above, this one compares the assessee number as a quoted string.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & MySqlHelper.EscapeString(intAssesseeNo.ToString) & "'  and AY='" & MySqlHelper.EscapeString(strAY.ToString) & "'"

        dt3 = GetTable(strsql)
        If dt3.Rows.Count > 0 Then
            ' m counts data rows apart from the grid row inti, because grid row 3 is skipped and
            ' left untouched: data rows 0, 1 and 2 go to grid rows 0, 1 and 2, and data row 3 goes
            ' to grid row 4.
            Dim m As Integer = 0
            For inti = 0 To dt3.Rows.Count - 1
                If inti = 3 Then
                    Continue For
                End If
                spr80ICIE_Sheet1.Cells(inti, 2).Text = dt3.Rows(m).Item("DeductionAmt").ToString
                m = m + 1
            Next
        End If

    End Sub
End Class
