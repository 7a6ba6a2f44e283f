' Loads an income-tax return form's grids from database tables for the assessee and assessment
' year held in the shared fields intAssesseeNo and strAY. It also reacts when the return form type
' changes. The two fill routines each build a query in the shared strsql, read it through
' GetTable, and write cell by cell into FarPoint Spread sheets. Each routine then calls the
' matching grid's Change handler directly so that values derived from the grid are recomputed from
' the new rows. The form-type handler rebuilds the four saved-file paths each time it runs. Then,
' unless blnLoadFormITR is set, it imports the saved XML file for the chosen type or falls back to
' existing or cleared data.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saved-file path for a revised return: the base return path with "R" appended. The intimation
    ''' and defective fields below follow the same pattern with "I" and "D". All three are rebuilt
    ''' on every form-type change.
    ''' </summary>
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String

    ''' <summary>
    ''' Fills the advance-tax grid from three payment tables, then distributes TDS/TCS rows among
    ''' four grids. Afterwards each grid's Change handler is called.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim dt As New DataTable
        Dim k As Integer
        ' intRow16 is one cursor shared by the advance-tax table and both self-assessment tables,
        ' so their rows stack in a single grid. The other four counters each track the next free
        ' row of their own grid and start at zero.
        Dim intRow16, intRow16A, intRow26QB, intRowTDS16A, intRowTCS As Integer

        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = GetTable(strsql)
        intRow16 = 0
        For k = 0 To dt.Rows.Count - 1
            ' The grid is grown one row just before a row may be written, so writes never index
            ' past RowCount. Rows already in the grid are not removed.
            If intRow16 >= (sprAdvanceTax_Sheet1.RowCount) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Val reads the leading number of the text, so an amount of 0 or non-numeric text
            ' yields 0 and the challan is skipped without advancing intRow16.
            If Val(dt.Rows(k)("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(intRow16, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(intRow16, 1).Text = dt.Rows(k)("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(intRow16, 2).Text = dt.Rows(k)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(intRow16, 3).Text = dt.Rows(k)("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(intRow16, 4).Value = Val(dt.Rows(k)("ChallanAmount").ToString)
                intRow16 += 1
            End If
        Next
        ' Self-assessment payments are appended after the advance-tax rows by continuing intRow16.
        ' This pass has no amount filter, so zero amounts are listed too.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt = New DataTable
        dt = GetTable(strsql)
        For k = 0 To dt.Rows.Count - 1
            If intRow16 >= (sprAdvanceTax_Sheet1.RowCount) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(intRow16, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intRow16, 1).Text = dt.Rows(k)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 2).Text = dt.Rows(k)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 3).Text = dt.Rows(k)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 4).Value = Val(dt.Rows(k)("Amount").ToString)
            intRow16 += 1
        Next
        'new SA Tax Table
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' A second self-assessment source with the same column names, appended after the first
        ' under the same "SA Tax" label.
        dt = New DataTable
        dt = GetTable(strsql)
        For k = 0 To dt.Rows.Count - 1
            If intRow16 >= (sprAdvanceTax_Sheet1.RowCount) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(intRow16, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intRow16, 1).Text = dt.Rows(k)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 2).Text = dt.Rows(k)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 3).Text = dt.Rows(k)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(intRow16, 4).Value = Val(dt.Rows(k)("Amount").ToString)
            intRow16 += 1
        Next
        ' Runs the grid's change logic with a dummy sender and a cell (0,0) event so figures
        ' computed from the grid reflect all three sources. It must run after the last of the
        ' three loops.
        Call sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        ' Each TDS row goes to exactly one grid, and the order of tests decides which. Description
        ' is checked before TDSTCS, so a row described "from Salary" lands in the salary grid even
        ' when TDSTCS is "TCS".
        If dt.Rows.Count > 0 Then
            For k = 0 To dt.Rows.Count - 1
                ' All four grids are checked each pass, not only the one about to be written. A
                ' grid whose counter has reached its row count gains a trailing empty row even
                ' when the current record goes elsewhere.
                If intRow16A >= (sprTDS16_Sheet1.RowCount) Then
                    sprTDS16_Sheet1.RowCount += 1
                End If
                If intRow26QB >= (sprTDS26QB_Sheet1.RowCount) Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If intRowTDS16A >= (sprTDS16A_Sheet1.RowCount) Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If intRowTCS >= (sprTCS_Sheet1.RowCount) Then
                    sprTCS_Sheet1.RowCount += 1
                End If
                If dt.Rows(k)("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(intRow16A, 0).Text = dt.Rows(k)("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(intRow16A, 1).Text = dt.Rows(k)("DeductorName").ToString
                    sprTDS16_Sheet1.Cells(intRow16A, 2).Value = Val(dt.Rows(k)("AmountPaid").ToString)
                    sprTDS16_Sheet1.Cells(intRow16A, 3).Value = Val(dt.Rows(k)("AmountClaimed").ToString)
                    intRow16A += 1
                ElseIf dt.Rows(k)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 0).Text = dt.Rows(k)("DeductorTAN").ToString
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 1).Text = dt.Rows(k)("DeductorName").ToString
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 2).Text = dt.Rows(k)("CertificateNo").ToString
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 3).Value = Val(dt.Rows(k)("DeductedYear").ToString)
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 4).Value = Val(dt.Rows(k)("AmountBroughtfd").ToString)
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 5).Value = Val(dt.Rows(k)("TaxDeducted").ToString)
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 6).Value = Val(dt.Rows(k)("AmountClaimed").ToString)
                    sprTDS26QB_Sheet1.Cells(intRow26QB, 8).Value = Val(dt.Rows(k)("AmountCarryfd").ToString)
                    intRow26QB += 1
                ElseIf dt.Rows(k)("TDSTCS").ToString = "TCS" Then
                    sprTCS_Sheet1.Cells(intRowTCS, 0).Text = dt.Rows(k)("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 1).Text = dt.Rows(k)("DeductorName").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 2).Text = dt.Rows(k)("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 3).Text = dt.Rows(k)("AmountBroughtfd").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 4).Text = dt.Rows(k)("TaxDeducted").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 5).Text = dt.Rows(k)("AmountClaimed").ToString
                    sprTCS_Sheet1.Cells(intRowTCS, 6).Text = dt.Rows(k)("AmountCarryfd").ToString
                    intRowTCS += 1
                Else
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 0).Text = dt.Rows(k)("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 1).Text = dt.Rows(k)("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 2).Text = dt.Rows(k)("CertificateNo").ToString
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 3).Value = Val(dt.Rows(k)("DeductedYear").ToString)
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 4).Value = Val(dt.Rows(k)("AmountBroughtfd").ToString)
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 5).Value = Val(dt.Rows(k)("TaxDeducted").ToString)
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 6).Value = Val(dt.Rows(k)("AmountClaimed").ToString)
                    sprTDS16A_Sheet1.Cells(intRowTDS16A, 8).Value = Val(dt.Rows(k)("AmountCarryfd").ToString)
                    intRowTDS16A += 1
                End If
            Next k
        End If
        dt.Dispose()
        ' Same direct handler call as for the advance-tax grid, once per TDS/TCS grid, so each
        ' recomputes from the rows just loaded.
        Call sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        Call sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        Call sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        Call sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills the 80IA, 80IB and 80IC schedules and the general deduction grid. Investments recorded
    ''' under 80CCE are split into 80C and 80CCD rows, and all 80D rows are merged into one.
    ''' </summary>
    Private Sub FillDeductionDetails()
        Dim dt As New DataTable
        Dim k As Int16

        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Only the first returned row is used, mapped to fixed grid rows 0–3 of column 2, so
            ' reordering the grid rows means changing these indexes. With no row, the existing
            ' cell values stay as they were.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(dt.Rows(0)("AmtTelecommunication").ToString)
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(dt.Rows(0)("AmtSEZ").ToString)
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(dt.Rows(0)("AmtPower").ToString)
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(dt.Rows(0)("AmtRevivalOfPower").ToString)
        End If
        dt.Clear()

        dt = New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Same first-row-only pattern as 80IA, filling fixed rows 0–10 of column 2.
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(dt.Rows(0)("AmtJammuKashmir").ToString)
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(dt.Rows(0)("AmtBackwordState").ToString)
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(dt.Rows(0)("AmtBackwordDistrict").ToString)
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(dt.Rows(0)("AmtMultiplexTheater").ToString)
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(dt.Rows(0)("AmtConvention").ToString)
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(dt.Rows(0)("AmtMineralOil").ToString)
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(dt.Rows(0)("AmtHouseProjects").ToString)
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(dt.Rows(0)("AmtChainFacility").ToString)
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(dt.Rows(0)("AmtPackaging").ToString)
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(dt.Rows(0)("AmtTransportation").ToString)
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(dt.Rows(0)("AmtRuralHospital").ToString)
        End If
        dt.Clear()
        dt = New DataTable
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = GetTable(strsql)
        Dim intRowIE As Integer = 0
        If dt.Rows.Count > 0 Then
            ' intRowIE advances in step with the loop, so the n-th returned row fills grid row n,
            ' column 3, only for n = 0, 1, 2 and 4. Index 3 and indexes above 4 have no case and
            ' are not written.
            For intRow = 0 To dt.Rows.Count - 1
                Select Case intRowIE
                    Case 0
                        spr80ICIE_Sheet1.Cells(0, 3).Text = dt.Rows(intRowIE)("DeductionAmt").ToString
                    Case 1
                        spr80ICIE_Sheet1.Cells(1, 3).Text = dt.Rows(intRowIE)("DeductionAmt").ToString
                    Case 2
                        spr80ICIE_Sheet1.Cells(2, 3).Text = dt.Rows(intRowIE)("DeductionAmt").ToString
                    Case 4
                        spr80ICIE_Sheet1.Cells(4, 3).Text = dt.Rows(intRowIE)("DeductionAmt").ToString
                End Select
                intRowIE += 1
            Next
        End If

        ' k is the next free row of the deduction grid across every branch below. It resets to
        ' zero here, so the grid is written from its top.
        k = 0
        dt.Clear()
        dt = New DataTable
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(strsql)
        'investments for deduction 80C
        Dim lng80C, lng80CCD1 As Long
        Dim lng80CCD2, long80CCD1B As Long
        Dim lngDedAmt, lngDedGross As Long
        Dim strDedOtherInfo As String
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If sprDeduction_Sheet1.RowCount <= k Then
                    sprDeduction_Sheet1.RowCount += 1
                End If
                ' The deduction code is the text before the first hyphen, trimmed. For example,
                ' "80D - Medical" compares as "80D".
                If dt.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCE" Then
                    ' For an 80CCE entry the investment table is read and each amount is classed
                    ' by its description. "80CCD(1B)" does not contain "80CCD(1)", so the first
                    ' test does not capture it. Every description matching none of the three goes
                    ' to 80C.
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dt1 = New DataTable
                    dt1 = GetTable(strsql)
                    Dim strDesc As String = ""
                    If dt1.Rows.Count > 0 Then
                        For intM = 0 To dt1.Rows.Count - 1
                            strDesc = dt1.Rows(intM)("InvestmentDesc").ToString
                            If strDesc.Contains("80CCD(1)") Then
                                lng80CCD1 += Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                            ElseIf strDesc.Contains("80CCD(2)") Then
                                lng80CCD2 += Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                            ElseIf strDesc.Contains("80CCD(1B)") Then
                                long80CCD1B += Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                            Else
                                lng80C += Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                            End If
                        Next
                    End If
                    ' The 80C row is always written for an 80CCE entry, even with a zero total.
                    sprDeduction_Sheet1.Cells(k, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(k, 1).Text = lng80C
                    ' The deductible column caps the total at 150000. For example, investments of
                    ' 180000 show gross 180000 and deductible 150000, while 120000 shows 120000 in
                    ' both columns.
                    sprDeduction_Sheet1.Cells(k, 2).Text = IIf(lng80C > 150000, 150000, lng80C)
                    k += 1
                    ' Each 80CCD row appears only when its total is positive, with gross and
                    ' deductible equal. After each write the grid grows if k has reached RowCount,
                    ' keeping a row ready for the next branch.
                    If lng80CCD1 > 0 Then
                        sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(k, 1).Text = lng80CCD1
                        sprDeduction_Sheet1.Cells(k, 2).Text = lng80CCD1
                        k += 1
                        If k >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                    If lng80CCD2 > 0 Then
                        sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(k, 1).Text = lng80CCD2
                        sprDeduction_Sheet1.Cells(k, 2).Text = lng80CCD2
                        k += 1
                        If k >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                    If long80CCD1B > 0 Then
                        sprDeduction_Sheet1.Cells(k, 0).Text = "80CCD1B"
                        sprDeduction_Sheet1.Cells(k, 1).Text = long80CCD1B
                        sprDeduction_Sheet1.Cells(k, 2).Text = long80CCD1B
                        k += 1
                        If k >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                ElseIf dt.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80D" Then
                    'investments for deduction 80D
                    lngDedAmt += Val(dt.Rows(i)("DeductibleAmt").ToString)
                    ' 80D rows are not written here. Their gross and deductible amounts are summed
                    ' and written as a single row after the loop.
                    lngDedGross += Val(dt.Rows(i)("DedGrossAmt").ToString)
                    strDedOtherInfo = dt.Rows(i)("DedOtherInfo").ToString
                ElseIf dt.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCD(2)" Then
                    'employer contribution scheme-pension CCD(2)
                    sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployer"
                    ' Direct 80CCD(2) entries write their stored gross and deductible amounts.
                    ' They are separate from any "80CCDEmployer" row produced from 80CCE
                    ' investments, so both can appear.
                    sprDeduction_Sheet1.Cells(k, 1).Text = dt.Rows(i)("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(k, 2).Text = dt.Rows(i)("DeductibleAmt").ToString
                    k += 1
                    If k >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If
                Else
                    ' Any other deduction is written under its trimmed code with gross and
                    ' deductible copied as text.
                    sprDeduction_Sheet1.Cells(k, 0).Text = dt.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                    sprDeduction_Sheet1.Cells(k, 1).Text = dt.Rows(i)("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(k, 2).Text = dt.Rows(i)("DeductibleAmt").ToString
                    k += 1
                    If k >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If
                End If
            Next
        End If
        ' The combined 80D row is appended last with its extra info in column 3. Nothing is
        ' written when the deductible total is zero or below, even if the gross total is positive.
        If lngDedAmt > 0 Then
            sprDeduction_Sheet1.Cells(k, 0).Text = "80D"
            sprDeduction_Sheet1.Cells(k, 1).Text = lngDedGross
            sprDeduction_Sheet1.Cells(k, 2).Text = lngDedAmt
            sprDeduction_Sheet1.Cells(k, 3).Text = strDedOtherInfo
            k += 1
        End If
        dt.Dispose()
        ' Unlike the Spread handlers called above, this one receives Nothing for both arguments,
        ' so it has to work without reading sender or e.
        sprDeduction_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Picks which data fills the form for the chosen return type. For revised, intimation and
    ''' defective returns, a saved file is imported if it exists. Otherwise the user decides whether
    ''' to keep the data already on the form or clear it. Those three branches then copy the
    ''' acknowledgement number and date into the receipt fields.
    ''' </summary>
    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "D"
        ' The paths are set before this exit, so they stay current even while blnLoadFormITR
        ' suppresses imports and prompts during loading.
        If blnLoadFormITR Then Exit Sub
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text
            ' Dir returns the file name when the file exists and an empty string when it does not,
            ' so a non-empty result means a saved copy is available.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Revised sets the return code by its text, while the defective branch below selects
            ' it by list index instead.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            ' Unlike the revised and original branches, intimation leaves cboReturnType unchanged.
            ' The label is also blue here even when saved data is loaded.
            txtLastName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.SelectedIndex = 7
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' Any other form type copies its text to the return type and loads the base saved file
            ' if it exists. There is no prompt and no clearing in this branch.
            cboReturnType.Text = cboFormType.Text
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler has no body, so a click in the P&amp;L grid does nothing here.
    ''' </summary>
    Private Sub sprPLAccount_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprPLAccount.CellClick

    End Sub

End Class
