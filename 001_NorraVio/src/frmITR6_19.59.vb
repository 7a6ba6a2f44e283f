' Loads the saved deduction figures for the current assessee and assessment year into the form's
' schedule grids. The form-level intAssesseeNo and strAY must be set before FillDeduction runs,
' because every query filters on them. Sections 80IA, 80IB and 80IC each fill their own grid, and
' general deductions fill sprDeduction. The last step calls sprDeduction_Change so values that
' depend on the grid are recomputed.
Imports ElvaTec


Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillDeduction()
        Dim icnt As Integer
        Dim dt2 As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt2 = Connect.GetTable(strsql)
        ' Only the first matching row is read, and each amount goes to column 2 in a fixed row
        ' order. Val turns a DBNull (replaced by 0) or any non-numeric text into 0.
        If dt2.Rows.Count > 0 Then
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtInfraStructure")), 0, dt2.Rows(0).Item("AmtInfraStructure")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtTelecommunication")), 0, dt2.Rows(0).Item("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtSEZ")), 0, dt2.Rows(0).Item("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtPower")), 0, dt2.Rows(0).Item("AmtPower")))
            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt2.Rows(0).Item("AmtRevivalOfPower")), 0, dt2.Rows(0).Item("AmtRevivalOfPower")))
        End If

        Dim dt3 As New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt3 = Connect.GetTable(strsql)
        ' The row-to-grid layout matches 80IA: column 2, one fixed grid row per amount column,
        ' with nulls becoming 0.
        If dt3.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtJammuKashmir")), 0, dt3.Rows(0).Item("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtBackwordState")), 0, dt3.Rows(0).Item("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtBackwordDistrict")), 0, dt3.Rows(0).Item("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtMultiplexTheater")), 0, dt3.Rows(0).Item("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtConvention")), 0, dt3.Rows(0).Item("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtScientificResearch")), 0, dt3.Rows(0).Item("AmtScientificResearch")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtMineralOil")), 0, dt3.Rows(0).Item("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtHouseProjects")), 0, dt3.Rows(0).Item("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtChainFacility")), 0, dt3.Rows(0).Item("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtPackaging")), 0, dt3.Rows(0).Item("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtTransportation")), 0, dt3.Rows(0).Item("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(IIf(IsDBNull(dt3.Rows(0).Item("AmtRuralHospital")), 0, dt3.Rows(0).Item("AmtRuralHospital")))
        End If

        Dim dt4 As New DataTable
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt4 = Connect.GetTable(strsql)
        If dt4.Rows.Count > 0 Then
            Dim j As Integer = 0
            ' Grid row 3 is skipped and j is not advanced for it, so data rows after it move down
            ' one grid row. For example, data rows 0, 1 and 2 fill grid rows 0 to 2, and data row
            ' 3 fills grid row 4.
            For icnt = 0 To dt4.Rows.Count - 1
                If icnt = 3 Then
                    Continue For
                End If
                spr80ICIE_Sheet1.Cells(icnt, 3).Text = dt4.Rows(j).Item("DeductionAmt").ToString()
                j = j + 1
            Next
        End If

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' icnt tracks the grid row separately from the data row index intM.
        icnt = 0
        For intM = 0 To dt1.Rows.Count - 1
            ' The grid grows one row whenever the next write would reach its last row, which keeps
            ' a spare empty row below the data.
            If icnt >= sprDeduction_Sheet1.RowCount - 1 Then sprDeduction_Sheet1.RowCount += 1
            ' Only the text before the first hyphen is kept, trimmed. For example, "80C -
            ' Insurance" becomes "80C".
            sprDeduction_Sheet1.Cells(icnt, 0).Text = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction").ToString()), "", dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim())
            sprDeduction_Sheet1.Cells(icnt, 1).Text = Val(dt1.Rows(intM).Item("DedGrossAmt").ToString())
            ' This reads the first row of dtTaxDetails, so that table must already hold at least
            ' one row. Column 2 is filled only when the stored deductible total is positive.
            If Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString()) > 0 Then
                sprDeduction_Sheet1.Cells(icnt, 2).Text = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString())
            End If
            icnt = icnt + 1
        Next
        ' The change handler is called directly with Nothing for both sender and event arguments.
        sprDeduction_Change(Nothing, Nothing)
    End Sub

End Class
