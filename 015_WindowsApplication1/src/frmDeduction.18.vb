' Lets the user enter the detail schedules behind four deduction rows (80DD, 80IAC, 80LA and 80U)
' in FarPoint grids shown on panels over the main deduction grid. Each save handler deletes the
' stored rows for the current intAssesseeNo and strAY, then adds one row for each non-empty grid
' line and passes them to UpdateDataSet. The close handlers, and the 80IAC and 80LA save handlers,
' sum an amount column and write it into the deduction-grid row held in int80CCERow, then
' recompute txtDeductibleAmtTotal. int80CCERow must therefore point at the matching deduction row
' before a panel is closed or saved. The 80DD and 80U saves check the amounts against fixed values
' only after the data has been written.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

#Region "80DD Details Functions"


    ''' <summary>
    ''' Replaces the saved 80DD rows for the current assessee and year with the grid contents, then
    ''' shows warnings for each line. Warnings do not undo the save, and the success message is
    ''' shown after them.
    ''' </summary>
    Private Sub btnSave80DDDetails_Click(sender As Object, e As EventArgs) Handles btnSave80DDDetails.Click
        Dim dtbl80DD As New DataTable
        Dim row As DataRow
        ' Only this handler resets the running 80DD total; the close handler adds onto whatever
        ' value it holds.
        dblAmtDed80DD = 0
        dtbl80DD.Clear()
        dtbl80DD = New DataTable
        ' Saving is a full replace: the old rows for this assessee and year are removed first, so
        ' grid lines deleted by the user do not survive the save.
        StrSql = "delete from Details80DD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        ' This select uses the same filter as the delete, so the table it returns gives the column
        ' layout for NewRow. The rows added below become the content handed to UpdateDataSet.
        StrSql = "select * from Details80DD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtbl80DD = GetTable(StrSql)
        ' NonEmptyRowCount stops the loop after the last line that has data, so the spare blank
        ' row added by Advance is not saved.
        For i As Integer = 0 To spr80DDDetails_Sheet1.NonEmptyRowCount - 1


            row = dtbl80DD.NewRow
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("DisableNature") = spr80DDDetails_Sheet1.Cells(i, 0).Text
            ' Val reads only the leading number of the cell value, so a blank cell stores 0 and
            ' "1,000" stores 1.
            row("DeductionAmount") = Val(spr80DDDetails_Sheet1.Cells(i, 1).Value)
            row("DependType") = spr80DDDetails_Sheet1.Cells(i, 2).Text
            row("DependPAN") = spr80DDDetails_Sheet1.Cells(i, 3).Text
            row("DependAadhaar") = spr80DDDetails_Sheet1.Cells(i, 4).Text
            row("FrmFilingDate") = spr80DDDetails_Sheet1.Cells(i, 5).Text
            row("frmAckNo") = spr80DDDetails_Sheet1.Cells(i, 6).Text
            row("UDIDNo") = spr80DDDetails_Sheet1.Cells(i, 7).Text
            row("TypeOfDisability") = spr80DDDetails_Sheet1.Cells(i, 8).Text
            dtbl80DD.Rows.Add(row)


        Next
        ' StrSql still holds the select statement here. UpdateDataSet receives the same query that
        ' produced the table's schema.
        UpdateDataSet(StrSql, dtbl80DD)

        For l As Integer = 0 To spr80DDDetails_Sheet1.NonEmptyRowCount - 1
            ' The nature of disability is compared as exact text. For example, a line with that
            ' nature and amount 50000 fails the 75000 test and raises the first message. Because
            ' the tests are ElseIf, a line that passes its amount test can still reach the Form
            ' 10IA check.
            If spr80DDDetails_Sheet1.Cells(l, 0).Text = "Dependent person with disability" And Val(spr80DDDetails_Sheet1.Cells(l, 1).Value) <> 75000 Then
                ShowErrorMessage("In Schedule 80DD, If ‘nature of disability' is 'dependent person with disability' then amount claimed shall be Rs. 75000 to the maximum of GTI..")
            ElseIf spr80DDDetails_Sheet1.Cells(l, 0).Text = "Dependent person with sever disablility" And Val(spr80DDDetails_Sheet1.Cells(l, 1).Value) <> 125000 Then
                ShowErrorMessage("In Schedule 80DD, If ‘nature of disability' is 'dependent person with severe disability' then amount claimed shall be Rs. 125000 to the maximum of to GTI.")
            ElseIf Val(spr80DDDetails_Sheet1.Cells(l, 1).Value) > 0 And IsDate(spr80DDDetails_Sheet1.Cells(l, 5).Text) = False And spr80DDDetails_Sheet1.Cells(l, 6).Text = "" Then
                ShowErrorMessage("In Income details, value at Section 80DD > 0, then details of date of Form 10IA and Ack number of Form 10IA should match with efiling DB")
            End If
        Next
        ShowMessage("Data saved successfully...")
    End Sub

    Private Sub spr80DDDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80DDDetails.MouseDown
        ' Records this grid in the shared activeSpread field, so form code that works on the
        ' active grid acts on this one.
        activeSpread = spr80DDDetails
    End Sub

    Private Sub spr80DDDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80DDDetails.Advance
        ' Advance fires when the user moves past the last cell. A forward move appends a row so
        ' entry can continue without a separate add step.
        If e.AdvanceNext = True Then
            spr80DDDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnclose80DDDetails_Click(sender As Object, e As EventArgs) Handles btnclose80DDDetails.Click
        ' Adds column 1 of every non-empty line onto dblAmtDed80DD. Closing twice without a save
        ' in between adds the same amounts again.
        For i As Integer = 0 To spr80DDDetails_Sheet1.NonEmptyRowCount - 1
            dblAmtDed80DD = dblAmtDed80DD + Val(spr80DDDetails_Sheet1.Cells(i, 1).Value)
        Next
        ' The deduction grid is only touched once its window handle exists; otherwise the panel
        ' just hides.
        If sprDeduction.IsHandleCreated Then
            ' The sum becomes the caption of the button cell in column 2, while column 3 holds the
            ' same number as text for the grand total.
            btnCell.Text = dblAmtDed80DD
            sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
            sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblAmtDed80DD
            ' The grand total restarts at 0 and adds column 3 of every non-empty deduction row.
            ' Rows holding 75000 and 150000 give 225000.
            txtDeductibleAmtTotal.Text = 0
            For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
            Next
            sprDeduction.Focus()
            ' Moves the cursor to column 0 of the row below the edited deduction, ready for the
            ' next entry.
            sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)
        End If
        pnl80DDDetails.Visible = False
    End Sub

#End Region


    Private Sub btnshow80IACdetails_Click(sender As Object, e As EventArgs) Handles btnshow80IACdetails.Click
        pnlsch80IAC.Visible = True
        pnlsch80IAC.Location = New Point(17, 152)
        pnlsch80IAC.Size = New Point(1231, 250)
        pnlsch80IAC.BringToFront()
        ' The panel is placed at a fixed position over the deduction grid and brought to the front
        ' before its saved rows are loaded.
        LoadDetails80IAC()
    End Sub

    Private Sub btnshow80LAdetails_Click(sender As Object, e As EventArgs) Handles btnshow80LAdetails.Click
        pnlsch80LA.Visible = True
        pnlsch80LA.Location = New Point(17, 152)
        pnlsch80LA.Size = New Point(1231, 250)
        pnlsch80LA.BringToFront()
        LoadDetails80LA()
    End Sub

    Private Sub btnclose80LA_Click(sender As Object, e As EventArgs) Handles btnclose80LA.Click
        Dim dblSum1A As Double = 0
        Dim dblSum1 As Double = 0


        For i As Integer = 0 To sprsch80LA_Sheet1.NonEmptyRowCount - 1
            If sprsch80LA_Sheet1.Cells(i, 0).Text = "80LA(1A)" Then
                ' "80LA(1A)" does not contain "80LA(1)" as a substring, so the two Contains tests
                ' never match the same label.
                If sprDeduction_Sheet1.Cells(int80CCERow, 0).Text.Contains("80LA(1A)") Then
                    dblSum1A = dblSum1A + Val(sprsch80LA_Sheet1.Cells(i, 7).Value)
                    btnCell.Text = dblSum1A
                    sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
                    sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblSum1A
                End If
                ' The grand total is recomputed for every line of either sub-section, even when
                ' the deduction row's label did not match.
                txtDeductibleAmtTotal.Text = 0
                For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
                Next
            ElseIf sprsch80LA_Sheet1.Cells(i, 0).Text = "80LA(1)" Then
                If sprDeduction_Sheet1.Cells(int80CCERow, 0).Text.Contains("80LA(1)") Then
                    dblSum1 = dblSum1 + Val(sprsch80LA_Sheet1.Cells(i, 7).Value)
                    btnCell.Text = dblSum1
                    sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
                    sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblSum1
                End If
                txtDeductibleAmtTotal.Text = 0
                For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
                Next
            End If

        Next
        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)
        pnlsch80LA.Visible = False
    End Sub

    Private Sub btnclose80IAC_Click(sender As Object, e As EventArgs) Handles btnclose80IAC.Click
        Dim dblDedAmt As Double = 0
        ' Sums the deduction amounts in column 4 and writes the total into the current deduction
        ' row, the same way the 80IAC save does.
        For i As Integer = 0 To sprSch80IAC_Sheet1.NonEmptyRowCount - 1
            dblDedAmt = dblDedAmt + Val(sprSch80IAC_Sheet1.Cells(i, 4).Value)
        Next
        btnCell.Text = dblDedAmt
        sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
        sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblDedAmt
        txtDeductibleAmtTotal.Text = 0
        For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
        Next
        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)
        pnlsch80IAC.Visible = False
    End Sub

    Private Sub sprSch80IAC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSch80IAC.Advance
        If e.AdvanceNext = True Then
            sprSch80IAC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch80IAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSch80IAC.MouseDown
        activeSpread = sprSch80IAC
    End Sub

    Private Sub sprsch80LA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprsch80LA.Advance
        If e.AdvanceNext = True Then
            sprsch80LA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprsch80LA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprsch80LA.MouseDown
        activeSpread = sprsch80LA
    End Sub

    Private Sub sprsch80LA_Change(sender As Object, e As ChangeEventArgs) Handles sprsch80LA.Change
        ' Clearing to an empty string is enough, because Val of "" is 0 and the first addition
        ' starts from zero.
        txtsch80LATotal.Text = ""
        For j As Int16 = 0 To sprsch80LA_Sheet1.NonEmptyRowCount - 1
            txtsch80LATotal.Text = Val(txtsch80LATotal.Text) + Val(sprsch80LA_Sheet1.Cells(j, 7).Value)
        Next
    End Sub

    Private Sub btnsave80IAC_Click(sender As Object, e As EventArgs) Handles btnsave80IAC.Click
        'updating the detials 80IAC
        Dim dtbl80IAC As New DataTable
        Dim row As DataRow
        dtbl80IAC.Clear()
        dtbl80IAC = New DataTable
        ' Uses the same delete, select and UpdateDataSet replace sequence as the other schedules,
        ' keyed by assessee number and assessment year.
        StrSql = "delete from Details80IAC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "select * from Details80IAC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtbl80IAC = GetTable(StrSql)
        For i As Integer = 0 To sprSch80IAC_Sheet1.NonEmptyRowCount - 1
            row = dtbl80IAC.NewRow
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("DateIncorporation") = sprSch80IAC_Sheet1.Cells(i, 0).Text
            row("NatureofBuss") = sprSch80IAC_Sheet1.Cells(i, 1).Text
            row("CertificateNo") = sprSch80IAC_Sheet1.Cells(i, 2).Text
            row("FirstAY") = sprSch80IAC_Sheet1.Cells(i, 3).Text
            row("DeductionAmt") = Val(sprSch80IAC_Sheet1.Cells(i, 4).Value)
            dtbl80IAC.Rows.Add(row)
        Next
        UpdateDataSet(StrSql, dtbl80IAC)

        ' The 80IAC save also pushes the schedule total into the deduction grid, so the main row
        ' is updated even if the panel is never closed.
        Dim dblDedAmt As Double = 0
        For i As Integer = 0 To sprSch80IAC_Sheet1.NonEmptyRowCount - 1
            dblDedAmt = dblDedAmt + Val(sprSch80IAC_Sheet1.Cells(i, 4).Value)
        Next
        btnCell.Text = dblDedAmt
        sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
        sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblDedAmt
        txtDeductibleAmtTotal.Text = 0
        For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
        Next

        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)
        ShowMessage("Data saved successfully...")
    End Sub

    Private Sub Btnsave80LADetails_Click(sender As Object, e As EventArgs) Handles Btnsave80LADetails.Click
        'updating detials 80LA
        Dim dtbl As New DataTable
        Dim row As DataRow
        dtbl.Clear()
        dtbl = New DataTable
        StrSql = "delete from Details80LA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "select * from Details80LA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtbl = GetTable(StrSql)

        Dim dblSum1 As Double
        Dim dblSum1A As Double

        For i As Integer = 0 To sprsch80LA_Sheet1.NonEmptyRowCount - 1
            row = dtbl.NewRow
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("SubSecDedClmd") = sprsch80LA_Sheet1.Cells(i, 0).Text
            row("Typeofentity") = sprsch80LA_Sheet1.Cells(i, 1).Text
            row("TypeofIncome") = sprsch80LA_Sheet1.Cells(i, 2).Text
            row("AuthoReigistration") = sprsch80LA_Sheet1.Cells(i, 3).Text
            ' A registration date is stored only when the cell text parses as a date; otherwise
            ' the column keeps the new row's default value.
            If IsDate(sprsch80LA_Sheet1.Cells(i, 4).Text) = True Then
                row("DateofRegist") = (sprsch80LA_Sheet1.Cells(i, 4).Text)
            End If

            row("RegistrationNo") = sprsch80LA_Sheet1.Cells(i, 5).Text
            row("FirstAY") = sprsch80LA_Sheet1.Cells(i, 6).Text
            row("DeductionAmt") = Val(sprsch80LA_Sheet1.Cells(i, 7).Value)
            dtbl.Rows.Add(row)
        Next

        dblSum1A = 0
        dblSum1 = 0

        ' Same per-sub-section totalling as the 80LA close handler, so saving and closing leave
        ' the deduction row with the same value.
        For i As Integer = 0 To sprsch80LA_Sheet1.NonEmptyRowCount - 1
            If sprsch80LA_Sheet1.Cells(i, 0).Text = "80LA(1A)" Then
                If sprDeduction_Sheet1.Cells(int80CCERow, 0).Text.Contains("80LA(1A)") Then
                    dblSum1A = dblSum1A + Val(sprsch80LA_Sheet1.Cells(i, 7).Value)
                    btnCell.Text = dblSum1A
                    sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
                    sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblSum1A
                End If
                txtDeductibleAmtTotal.Text = 0
                For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
                Next
            ElseIf sprsch80LA_Sheet1.Cells(i, 0).Text = "80LA(1)" Then
                If sprDeduction_Sheet1.Cells(int80CCERow, 0).Text.Contains("80LA(1)") Then
                    dblSum1 = dblSum1 + Val(sprsch80LA_Sheet1.Cells(i, 7).Value)
                    btnCell.Text = dblSum1
                    sprDeduction_Sheet1.Cells(int80CCERow, 2).CellType = btnCell
                    sprDeduction_Sheet1.Cells(int80CCERow, 3).Text = dblSum1
                End If
                txtDeductibleAmtTotal.Text = 0
                For j As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                    txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(j, 3).Value)
                Next


            End If

        Next
        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)

        ' No statement above changes StrSql after the select, so the table is written with that
        ' query after the grid update.
        UpdateDataSet(StrSql, dtbl)

        ShowMessage("Data saved successfully...")
    End Sub
#Region "80u Details"
    Private Sub spr80UDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80UDetails.Advance
        If e.AdvanceNext = True Then
            spr80UDetails_Sheet1.RowCount += 1
        End If
        ' Row colours are reapplied after every Advance, including backward moves, so an appended
        ' row picks up the alternating colour.
        BriteRexMain.SetSpreadAlternatingRowColor(spr80UDetails_Sheet1)
    End Sub

    Private Sub spr80UDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80UDetails.MouseDown
        activeSpread = spr80UDetails
    End Sub
    Private Sub btnshow80Udetails_Click(sender As Object, e As EventArgs) Handles btnshow80Udetails.Click
        pnl80UDetails.Visible = True
        pnl80UDetails.Location = New Point(17, 152)
        pnl80UDetails.Size = New Point(1100, 250)
        spr80UDetails.Size = New Point(1000, 150)
        pnl80UDetails.BringToFront()
        Load80UDetails()
    End Sub

    ''' <summary>
    ''' Fills the 80U grid from the saved rows for the current assessee and year. On any error it
    ''' logs the method name, reports the error and leaves without finishing the fill.
    ''' </summary>
    Private Sub Load80UDetails()
        Dim dtbl80U As New DataTable
        On Error GoTo ErrHandle
        StrSql = "select * from Details80U where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtbl80U = GetTable(StrSql)

        If dtbl80U.Rows.Count > 0 Then
            With dtbl80U
                For i As Int16 = 0 To dtbl80U.Rows.Count - 1
                    ' Adds a row whenever the record index reaches the last grid row, which keeps
                    ' a blank row below the data. With 3 grid rows and 3 records, i=2 meets 2 and
                    ' the grid grows to 4.
                    If i >= spr80UDetails_Sheet1.RowCount - 1 Then
                        spr80UDetails_Sheet1.RowCount += 1
                    End If
                    spr80UDetails_Sheet1.Cells(i, 0).Text = .Rows(i).Item("DisableNature").ToString
                    spr80UDetails_Sheet1.Cells(i, 1).Text = .Rows(i).Item("DeductionAmount").ToString
                    spr80UDetails_Sheet1.Cells(i, 2).Text = .Rows(i).Item("FrmFilingDate").ToString
                    spr80UDetails_Sheet1.Cells(i, 3).Text = .Rows(i).Item("frmAckNo").ToString
                    spr80UDetails_Sheet1.Cells(i, 4).Text = .Rows(i).Item("UDIDNo").ToString
                    spr80UDetails_Sheet1.Cells(i, 5).Text = .Rows(i).Item("TypeOfDisability").ToString
                Next
            End With
        End If
        spr80UDetails.Focus()
        spr80UDetails_Sheet1.SetActiveCell(0, 0)

ExitHandle:
        Exit Sub
' On Error sends every failure here. Resume ExitHandle clears the error state and leaves through
' the single exit point.
ErrHandle:
        ClsError.LogError("frmDeduction - Load80UDetails()")
        ClsError.ReportErrors()
        Resume ExitHandle
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Opens a reference web page through the shell, which hands the address to the default
        ' browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/charts%20%20tables/deductions.htm#80eeb")
    End Sub
    Private Sub sprDeduction_CellClick(sender As Object, e As CellClickEventArgs) Handles sprDeduction.CellClick

    End Sub
#End Region
    ''' <summary>
    ''' Replaces the saved 80U rows for the current assessee and year with the non-empty grid lines,
    ''' then checks each line against the fixed amounts.
    ''' </summary>
    Private Sub btnSave80UDetails_Click(sender As Object, e As EventArgs) Handles btnSave80UDetails.Click
        Dim dtbl80UDetails As DataTable

        dtbl80UDetails = New DataTable
        Dim row80UDetails As DataRow

        dtbl80UDetails.Clear()
        dtbl80UDetails = New DataTable
        StrSql = "delete from Details80U where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from Details80U where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtbl80UDetails = GetTable(StrSql)

        For i As Integer = 0 To spr80UDetails_Sheet1.NonEmptyRowCount - 1
            row80UDetails = dtbl80UDetails.NewRow
            row80UDetails("AssesseeNo") = intAssesseeNo.ToString
            row80UDetails("AY") = strAY
            row80UDetails("DisableNature") = spr80UDetails_Sheet1.Cells(i, 0).Text
            row80UDetails("DeductionAmount") = Val(spr80UDetails_Sheet1.Cells(i, 1).Value)
            row80UDetails("FrmFilingDate") = spr80UDetails_Sheet1.Cells(i, 2).Text
            row80UDetails("frmAckNo") = spr80UDetails_Sheet1.Cells(i, 3).Text
            row80UDetails("UDIDNo") = spr80UDetails_Sheet1.Cells(i, 4).Text
            row80UDetails("TypeOfDisability") = spr80UDetails_Sheet1.Cells(i, 5).Text
            dtbl80UDetails.Rows.Add(row80UDetails)
        Next
        UpdateDataSet(StrSql, dtbl80UDetails)

        ' Runs after the data is written, so these messages are warnings only. A "Self with
        ' disability" line with 100000 raises the first message. A line whose amount passes still
        ' goes on to the Form 10IA date and acknowledgement check.
        For l As Integer = 0 To spr80UDetails_Sheet1.NonEmptyRowCount - 1
            If spr80UDetails_Sheet1.Cells(l, 0).Text = "Self with disability" And Val(spr80UDetails_Sheet1.Cells(l, 1).Value) <> 75000 Then
                ShowErrorMessage("Amount that can be claimed for category 'Self With disability' u/s 80U should be equal to is 75,000.")
            ElseIf spr80UDetails_Sheet1.Cells(l, 0).Text = "Self with severe disability" And Val(spr80UDetails_Sheet1.Cells(l, 1).Value) <> 125000 Then
                ShowErrorMessage("The amount that can be claimed for category 'Self With severe disability' u/s 80U should be equal to 125,000.")
            ElseIf Val(spr80UDetails_Sheet1.Cells(l, 1).Value) > 0 And IsDate(spr80UDetails_Sheet1.Cells(l, 2).Text) = False And spr80UDetails_Sheet1.Cells(l, 3).Text = "" Then
                ShowErrorMessage("In Income details, value at Section 80U > 0, then details of date of Form 10IA and Ack number of Form 10IA should match with efiling DB")
            End If
        Next
        ShowMessage("Data saved successfully...")
    End Sub
End Class
