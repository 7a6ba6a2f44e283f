' Handles part of the ITR-1 form's spreadsheet grids: it writes validation messages into a grid,
' attaches guidance notes when a deduction section is picked from a combo, and loads tax payments
' from the database. FillAdvanceSATaxDetails reads three tables for the current assessee and
' assessment year. It appends their rows to the tax payment grid through one shared row counter.
' It then calls sprTxPayment_Change directly for cell (0,0).
Imports System.Runtime
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop.Word

Imports Microsoft.Office.Interop
Imports DITUtility.clsWordApplication


Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

#Region "Spread Events & Fucntions"

    'Spread Sheet Error here
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        ' Validation Grid
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
#End Region

    ''' <summary>
    ''' Runs when a combo in the deduction grid closes. The section code chosen in column 0 decides
    ''' the note placed on column 1 of the same row. For 80D, 80DD, 80DDB and 80U it also passes the
    ''' code and row to Set80ComboCellTypeText.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp

        With sprDeduction_Sheet1
            Select Case .Cells(e.Row, 0).Text
                Case "80CCG"
                    .Cells(e.Row, 1).Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"
                Case "80D"
                    .Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)      2. Individual + Parents = Maximum Rs. 30,000/-      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                    Set80ComboCellTypeText("80D", e.Row, sprDeduction_Sheet1)
                Case "80DD"
                    ' 2015-16 Changes
                    .Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                    Set80ComboCellTypeText("80DD", e.Row, sprDeduction_Sheet1)
                Case "80DDB"
                    ' 2015-16 Changes
                    .Cells(e.Row, 1).Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000"
                    Set80ComboCellTypeText("80DDB", e.Row, sprDeduction_Sheet1)
                Case "80CCDEmployeeOrSE"
                    .Cells(e.Row, 1).Note = "Employees/Self Employed Contribution"
                Case "80CCDEmployer"
                    .Cells(e.Row, 1).Note = "Employers Contribution"
                Case "80U"
                    ' 2015-16 Changes
                    .Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                    Set80ComboCellTypeText("80U", e.Row, sprDeduction_Sheet1)

                ' Any other code clears the note, so a note left by a previously chosen section
                ' does not stay on the row.
                Case Else
                    .Cells(e.Row, 1).Note = ""
            End Select


        End With
    End Sub
    ''' <summary>
    ''' Fills the tax payment grid from AdvTaxDetails, then TaxPaidbeforeSelfAssessment, then SATax,
    ''' in that order.
    ''' </summary>
    Private Sub FillAdvanceSATaxDetails()
        Dim DR As Integer
        Dim Rec As DataTable = New DataTable
        Dim DblChallanAmount As Double
        Dim i As Integer


        On Error GoTo LineError
        ' Single quotes in strAY are doubled before it is placed inside the SQL string literal.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Rec = Connect.GetTable(strsql)
        DR = 0
        'Advance Tax
        For i = 0 To Rec.Rows.Count - 1
            ' Adds rows one at a time, so DR always points at an existing row before its cells are
            ' written.
            If DR >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If
            ' A null challan amount counts as zero, and zero-amount records take no grid row. For
            ' example, amounts 5000, 0 and 2000 fill grid rows 0 and 1.
            DblChallanAmount = IIf(IsDBNull(Rec.Rows(i)("ChallanAmount")), 0, (Val(Rec.Rows(i)("ChallanAmount"))))
            If DblChallanAmount <> 0 Then
                sprTxPayment_Sheet1.Cells(DR, 0).Text = "Advance Tax"
                sprTxPayment_Sheet1.Cells(DR, 1).Text = Rec.Rows(i)("BSRCode").ToString
                sprTxPayment_Sheet1.Cells(DR, 2).Text = Rec.Rows(i)("ChallanDate").ToString
                sprTxPayment_Sheet1.Cells(DR, 3).Text = Rec.Rows(i)("ChallanNo").ToString
                sprTxPayment_Sheet1.Cells(DR, 4).Value = Val(Rec.Rows(i)("ChallanAmount").ToString)
                DR += 1
            End If

        Next
        'SA Tax
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"

        Rec = Connect.GetTable(strsql)

        ' Self-assessment rows continue from the DR left by the advance tax loop and are written
        ' without any amount check.
        For i = 0 To Rec.Rows.Count - 1
            If DR >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If

            sprTxPayment_Sheet1.Cells(DR, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(DR, 1).Text = Rec.Rows(i)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(DR, 2).Text = Rec.Rows(i)("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(DR, 3).Text = Rec.Rows(i)("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(DR, 4).Value = Val(Rec.Rows(i)("Amount").ToString)
            DR += 1
        Next

        ' SATax is read with the same column names as the previous table, and its rows are also
        ' labelled "SA Tax".
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Rec = Connect.GetTable(strsql)
        'SATax
        For i = 0 To Rec.Rows.Count - 1
            If DR >= sprTxPayment_Sheet1.RowCount Then
                sprTxPayment_Sheet1.RowCount += 1
            End If
            sprTxPayment_Sheet1.Cells(DR, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(DR, 1).Text = Rec.Rows(i)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(DR, 2).Text = Rec.Rows(i)("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(DR, 3).Text = Rec.Rows(i)("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(DR, 4).Value = Val(Rec.Rows(i)("Amount").ToString)
            DR += 1
        Next

        ' Invokes the change handler directly, with a new view over the grid and position row 0,
        ' column 0.
        sprTxPayment_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTxPayment), 0, 0))
LineExit:
        Exit Sub
' Any runtime error jumps here. The method logs the error under its label, reports it, and resumes
' at LineExit. Rows already written to the grid before the failure stay there.
LineError:
        ClsError.LogError("frmITR1 - FillAdvanceTax()")
        ClsError.ReportErrors()
        Resume LineExit

    End Sub
End Class
