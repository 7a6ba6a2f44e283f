' Code-behind for part of an income tax return form: it writes validation messages into a grid,
' shows guidance notes when a deduction section is picked, and loads tax payment challans for the
' current assessee and assessment year. FillAdvanceSATaxDetails reads three tables in turn and
' shares one row cursor across them, so advance tax rows come first in sprTxPayment, followed by
' self assessment rows. The running totals in txtAdvTaxPaid and txtSATaxPaid are built in the same
' pass. Payments marked for section 140B go to two separate grids instead of the main one.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System
Imports ElvaTec
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the message into column 0 of the given row. The sheet gains one extra row only once
    ''' it already has 50 or more rows; below that, the existing row is used as it stands.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        With sprValidation_Sheet1
            If .RowCount >= 50 Then
                .RowCount += 1
            End If
            .Cells(IntRowNum, 0).Text = strText
        End With
    End Sub

    Private Sub sprDeduction_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) _
    Handles sprDeduction.ComboCloseUp
        ' The section code chosen in column 0 decides the note shown on the amount cell in column
        ' 1. Any code not listed clears the note, while "80D" leaves whatever note was already
        ' there.
        Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text
            Case "80CCG"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = _
                "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"
            Case "80D"

            Case "80DD"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = _
                "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                ' Only the disability sections 80DD, 80DDB and 80U also pass their code and row to
                ' Set80ComboCellTypeText.
                Call Set80ComboCellTypeText("80DD", e.Row, sprDeduction_Sheet1)
            Case "80DDB"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = _
                "Maximum eligible amount is 40000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80DDB", e.Row, sprDeduction_Sheet1)
            Case "80CCDEmployeeOrSE"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = _
                "Employees/Self Employed Contribution"
            Case "80CCDEmployer"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = _
                "Employers Contribution"
            Case "80U"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80U", e.Row, sprDeduction_Sheet1)
            Case Else
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = ""
        End Select

    End Sub
    Private Sub FillAdvanceSATaxDetails()
        On Error GoTo ErrPart
        Dim intRow As Integer
        Dim j As Integer
        Dim k As Short
        Dim l As Short
        Dim dt As New DataTable
        Dim dt1 As System.Data.DataTable

        ' Both totals are reset first so that reloading does not add onto sums from an earlier
        ' load.
        txtAdvTaxPaid.Text = 0
        txtSATaxPaid.Text = 0

        'Advance Tax
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        ' intRow advances only when a row is actually written, so the grid has no gaps. For
        ' example, amounts 5000, 0 and 3000 fill rows 0 and 1 and give an advance tax total of
        ' 8000.
        intRow = 0
        For j = 0 To dt.Rows.Count - 1
            If intRow >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
            ' Challans with a zero amount, or an amount that Val cannot read as a number, are
            ' neither shown nor totalled.
            If Val(dt.Rows(j)("ChallanAmount").ToString) = 0 Then Continue For
            sprTxPayment_Sheet1.Cells(intRow, 0).Text = "Advance Tax"
            sprTxPayment_Sheet1.Cells(intRow, 1).Text = dt.Rows(j)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(intRow, 2).Text = dt.Rows(j)("ChallanDate").ToString
            sprTxPayment_Sheet1.Cells(intRow, 3).Text = dt.Rows(j)("ChallanNo").ToString
            sprTxPayment_Sheet1.Cells(intRow, 4).Value = Val(dt.Rows(j)("ChallanAmount").ToString)
            txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(dt.Rows(j)("ChallanAmount").ToString)
            intRow += 1
        Next

        'Tax Paid before self assessment
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt = Connect.GetTable(strsql)
        ' intRow is not reset here, so these rows continue directly after the advance tax rows in
        ' the same grid.
        For j = 0 To dt.Rows.Count - 1
            If intRow >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
            sprTxPayment_Sheet1.Cells(intRow, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(intRow, 1).Text = dt.Rows(j)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(intRow, 2).Text = dt.Rows(j)("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(intRow, 3).Text = dt.Rows(j)("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(intRow, 4).Value = Val(dt.Rows(j)("Amount").ToString)
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dt.Rows(j)("Amount").ToString)
            intRow += 1
        Next
        'Self Assessment Tax
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = Connect.GetTable(strsql)

        For j = 0 To dt1.Rows.Count - 1
            ' UpdatedSec decides where each row goes, and k and l start at 0 as separate row
            ' cursors for the two section 140B grids. Amounts sent to those grids are not added to
            ' txtSATaxPaid.
            If dt1.Rows(j)("UpdatedSec").ToString = "u/s140B" Then
                If k >= sprITRUTxPayment_Sheet1.RowCount Then sprITRUTxPayment_Sheet1.RowCount += 1
                sprITRUTxPayment_Sheet1.Cells(k, 0).Text = dt1.Rows(j)("BSRCode").ToString
                sprITRUTxPayment_Sheet1.Cells(k, 1).Text = dt1.Rows(j)("DateOfPayment").ToString
                sprITRUTxPayment_Sheet1.Cells(k, 2).Text = dt1.Rows(j)("ChallanSrNo").ToString
                sprITRUTxPayment_Sheet1.Cells(k, 3).Value = Val(dt1.Rows(j)("Amount").ToString)
                k = k + 1
            ElseIf dt1.Rows(j)("UpdatedSec").ToString = "u/s140B(2)" Then
                If l >= sprITRUTxPayment2_Sheet1.RowCount Then sprITRUTxPayment2_Sheet1.RowCount += 1
                sprITRUTxPayment2_Sheet1.Cells(l, 0).Text = dt1.Rows(j)("BSRCode").ToString
                sprITRUTxPayment2_Sheet1.Cells(l, 1).Text = dt1.Rows(j)("DateOfPayment").ToString
                sprITRUTxPayment2_Sheet1.Cells(l, 2).Text = dt1.Rows(j)("ChallanSrNo").ToString
                sprITRUTxPayment2_Sheet1.Cells(l, 3).Value = Val(dt1.Rows(j)("Amount").ToString)
                l = l + 1
            Else
                ' Rows with any other UpdatedSec value, including an empty one, are treated like
                ' the earlier self assessment rows.
                If intRow >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
                sprTxPayment_Sheet1.Cells(intRow, 0).Text = "SA Tax"
                sprTxPayment_Sheet1.Cells(intRow, 1).Text = dt1.Rows(j)("BSRCode").ToString
                sprTxPayment_Sheet1.Cells(intRow, 2).Text = dt1.Rows(j)("DateOfPayment").ToString
                sprTxPayment_Sheet1.Cells(intRow, 3).Text = dt1.Rows(j)("ChallanSrNo").ToString
                sprTxPayment_Sheet1.Cells(intRow, 4).Value = Val(dt1.Rows(j)("Amount").ToString)
                txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dt1.Rows(j)("Amount").ToString)
                intRow += 1
            End If

        Next

        ' The change handlers are called directly, with Nothing as sender and event arguments,
        ' only after all three grids are filled, so each handler sees the complete data.
        Call sprTxPayment_Change(Nothing, Nothing)
        Call sprITRUTxPayment_Change(Nothing, Nothing)
        Call sprITRUTxPayment2_Change(Nothing, Nothing)

ExitPart:
        Exit Sub
' Any runtime error jumps here and is logged and reported. Rows and totals written before the
' error stay on the form.
ErrPart:
        ClsError.LogError("frmITR1 - FillAdvanceTax()")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

End Class
