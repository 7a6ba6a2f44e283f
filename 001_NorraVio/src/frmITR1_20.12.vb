' Logs validation messages into a grid, attaches hint notes to deduction rows when a section is
' picked from a combo, and loads tax payment rows into the payment grid. The payment loader reads
' three tables in turn: advance tax first, then two self-assessment sources. It keeps one running
' row counter across all three, so each source appends after the previous one. It then calls the
' payment grid's change handler once on the loaded data. Errors in the loader are logged and
' reported, and the method then exits.
Imports System.data.OleDb 'for OLEDb
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.Office.Interop.Word
Imports NorraVio.CFEevalRelief

Imports BalAccOutput


Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes strText into column 0 of the given row of the validation grid. Once the grid has 50
    ''' or more rows, each call adds one row before writing. The row written is still the caller's
    ''' IntRowNum, not the added row.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    ''' <summary>
    ''' Runs when a combo in the deduction grid closes. It reads the section code in column 0 and
    ''' sets the note on column 1 of the same row. For 80DD, 80DDB and 80U it also passes the code
    ''' and the row, cast to Short, to Set80ComboCellTypeText.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp

        Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text
            Case "80CCG"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"

            ' 80D matches here but sets no note, so an existing note stays. Case Else would clear
            ' it instead.
            Case "80D"

            Case "80DD"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Set80ComboCellTypeText("80DD", CShort(e.Row), sprDeduction_Sheet1)

            Case "80DDB"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000"
                Set80ComboCellTypeText("80DDB", CShort(e.Row), sprDeduction_Sheet1)

            Case "80CCDEmployeeOrSE"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employees/Self Employed Contribution"

            Case "80CCDEmployer"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employers Contribution"

            Case "80U"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Set80ComboCellTypeText("80U", CShort(e.Row), sprDeduction_Sheet1)

            Case Else
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = ""
        End Select
    End Sub

    ''' <summary>
    ''' Rows are written as follows: column 0 holds the payment type label, 1 the BSR code, 2 the
    ''' date, 3 the challan number and 4 the numeric amount.
    ''' </summary>
    Private Sub FillAdvanceSATaxDetails()
        On Error GoTo Err_Handler
        Dim RowCtr As Integer
        Dim MaxRowCount As Integer
        Dim Tb1 As New DataTable
        Dim dblAdvanceTaxAmount As Double

        dblAdvanceTaxAmount = 0
        ' Single quotes in strAY are doubled so it stays a valid SQL literal. intAssesseeNo is
        ' inserted unquoted as a number.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        Tb1 = Connect.GetTable(strsql)
        MaxRowCount = 0

        For RowCtr = 0 To Tb1.Rows.Count - 1
            ' MaxRowCount is the next free grid row. If it reaches RowCount, one row is added
            ' first. For example, with 3 rows and a fourth record, 3 >= 3 raises RowCount to 4.
            If MaxRowCount >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If
            ' A null ChallanAmount counts as 0. Val keeps only the leading numeric part of the
            ' text.
            dblAdvanceTaxAmount = IIf(IsDBNull(Tb1.Rows(RowCtr).Item("ChallanAmount")), 0, Val(Tb1.Rows(RowCtr).Item("ChallanAmount")))

            ' Advance tax records with a zero amount are skipped and use no grid row.
            If dblAdvanceTaxAmount <> 0 Then
                sprTxPayment_Sheet1.Cells(MaxRowCount, 0).Text = "Advance Tax"

                sprTxPayment_Sheet1.Cells(MaxRowCount, 1).Text = Tb1.Rows(RowCtr).Item("BSRCode").ToString
                sprTxPayment_Sheet1.Cells(MaxRowCount, 2).Text = Tb1.Rows(RowCtr).Item("ChallanDate").ToString
                sprTxPayment_Sheet1.Cells(MaxRowCount, 3).Text = Tb1.Rows(RowCtr).Item("ChallanNo").ToString
                sprTxPayment_Sheet1.Cells(MaxRowCount, 4).Value = Val(Tb1.Rows(RowCtr).Item("ChallanAmount").ToString)

                MaxRowCount = MaxRowCount + 1
            End If
        Next

        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        Tb1 = Connect.GetTable(strsql)

        ' Every self-assessment record is written, including zero amounts, continuing from the row
        ' after the last advance tax row.
        For RowCtr = 0 To Tb1.Rows.Count - 1
            If MaxRowCount >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If

            sprTxPayment_Sheet1.Cells(MaxRowCount, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(MaxRowCount, 1).Text = Tb1.Rows(RowCtr).Item("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 2).Text = Tb1.Rows(RowCtr).Item("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 3).Text = Tb1.Rows(RowCtr).Item("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 4).Value = Val(Tb1.Rows(RowCtr).Item("Amount").ToString)
            MaxRowCount = MaxRowCount + 1
        Next

        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        Tb1 = Connect.GetTable(strsql)

        For RowCtr = 0 To Tb1.Rows.Count - 1
            If MaxRowCount >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If

            sprTxPayment_Sheet1.Cells(MaxRowCount, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(MaxRowCount, 1).Text = Tb1.Rows(RowCtr).Item("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 2).Text = Tb1.Rows(RowCtr).Item("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 3).Text = Tb1.Rows(RowCtr).Item("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(MaxRowCount, 4).Value = Val(Tb1.Rows(RowCtr).Item("Amount").ToString)

            MaxRowCount = MaxRowCount + 1
        Next
        ' Calls the change handler directly with a new event for cell (0,0), so the logic it runs
        ' after an edit also runs after loading.
        sprTxPayment_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTxPayment), 0, 0))

Exit_Sub:
        Exit Sub
' Any runtime error is logged under a fixed label and reported, then execution resumes at
' Exit_Sub. Rows already written stay in the grid.
Err_Handler:
        ClsError.LogError("frmITR1 - FillAdvanceTax()")
        ClsError.ReportErrors()
        Resume Exit_Sub
    End Sub

End Class
