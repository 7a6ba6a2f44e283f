' Loads a taxpayer's saved deduction amounts for one assessment year from the database into this
' form's deduction grids. Every query is filtered by the shared fields intAssesseeNo and strAY, so
' both must be set before FillDeduction runs, and dtTaxDetails must already hold at least one row.
' GetTable returns each result, and its values are copied cell by cell into fixed grid positions.
' The deduction grid's change handler then runs on the loaded values.
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Win32.Registry
Imports Microsoft.Office.Interop
Imports DITUtility.EmailErrLog

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "DECLARATION"

#End Region

    ''' <summary>
    ''' Only the first matching row of the 80IA and 80IB tables is read; if there is none, those
    ''' grids keep their current values.
    ''' </summary>
    Private Sub FillDeduction()
        Dim intRow As Integer

        Dim dtIA As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtIA = GetTable(strsql)
        If dtIA.Rows.Count > 0 Then
            ' A null column becomes 0 before Val, so each cell ends up numeric; row n of column 2
            ' holds the nth amount in the order listed.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtIA.Rows(0).Item("AmtInfraStructure")) = True, 0, dtIA.Rows(0).Item("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtIA.Rows(0).Item("AmtTelecommunication")) = True, 0, dtIA.Rows(0).Item("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtIA.Rows(0).Item("AmtSEZ")) = True, 0, dtIA.Rows(0).Item("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtIA.Rows(0).Item("AmtPower")) = True, 0, dtIA.Rows(0).Item("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtIA.Rows(0).Item("AmtRevivalOfPower")) = True, 0, dtIA.Rows(0).Item("AmtRevivalOfPower")))

        End If
        Dim dtIB As New DataTable


        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtIB = GetTable(strsql)
        If dtIB.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtJammuKashmir")) = True, 0, dtIB.Rows(0).Item("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtBackwordState")) = True, 0, dtIB.Rows(0).Item("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtBackwordDistrict")) = True, 0, dtIB.Rows(0).Item("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtMultiplexTheater")) = True, 0, dtIB.Rows(0).Item("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtConvention")) = True, 0, dtIB.Rows(0).Item("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtScientificResearch")) = True, 0, dtIB.Rows(0).Item("AmtScientificResearch")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtMineralOil")) = True, 0, dtIB.Rows(0).Item("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtHouseProjects")) = True, 0, dtIB.Rows(0).Item("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtChainFacility")) = True, 0, dtIB.Rows(0).Item("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtPackaging")) = True, 0, dtIB.Rows(0).Item("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtTransportation")) = True, 0, dtIB.Rows(0).Item("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(IIf(IsDBNull(dtIB.Rows(0).Item("AmtRuralHospital")) = True, 0, dtIB.Rows(0).Item("AmtRuralHospital")))


        End If
        Dim dt80IC As New DataTable
        ' Here AssesseeNo is compared as quoted text, unlike in the other queries.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt80IC = GetTable(strsql)
        If dt80IC.Rows.Count > 0 Then
            Dim intj As Integer = 0
            ' Grid row 3 is skipped, so data rows shift down by one after it: with 5 data rows,
            ' grid rows 0, 1, 2 and 4 receive data rows 0 to 3.
            For intRow = 0 To dt80IC.Rows.Count - 1
                If intRow = 3 Then
                    Continue For
                Else
                    spr80ICIE_Sheet1.Cells(intRow, 3).Text = dt80IC.Rows(intj).Item("DeductionAmt").ToString()
                    intj = intj + 1
                End If

            Next
        End If

        ' dt1 is a shared field and is replaced on each call.
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' intRow starts where the 80IC loop left it: 0 if that table had no rows, otherwise its
        ' row count.
        For intM = 0 To dt1.Rows.Count - 1
            ' A row is added when writing into the last one, so a spare row always stays below the
            ' filled ones.
            If intRow >= sprDeduction_Sheet1.RowCount - 1 Then sprDeduction_Sheet1.RowCount += 1
            ' Only the text before the first hyphen of the stored deduction name is shown.
            sprDeduction_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction").ToString), "", dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim)
            sprDeduction_Sheet1.Cells(intRow, 1).Text = Val(dt1.Rows(intM).Item("DedGrossAmt").ToString)
            ' The deductible column is filled only when the stored total deductible amount is
            ' positive; otherwise those cells keep whatever they held.
            If Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) > 0 Then
                sprDeduction_Sheet1.Cells(intRow, 2).Text = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString)
            End If
            intRow = intRow + 1
        Next


        ' The handler is called directly, with Nothing for both sender and event arguments, after
        ' every row is written.
        sprDeduction_Change(Nothing, Nothing)

    End Sub


End Class
