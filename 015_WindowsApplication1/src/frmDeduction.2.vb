' Handles the deduction screen's grid menu actions, the assessment-year list for the depreciation
' grid, and keyboard shortcuts. Deleting a row from the deduction grid first removes the stored
' detail records for that row's section for the current assessee and year. It then recomputes the
' deductible total. On closing, the assessee index form is shown again unless a next, back or Ctrl
' navigation flag is set.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        InsertRows(activeSpread)

    End Sub

    Private Sub DeprecationYear()

        Dim arlYear As New ArrayList
        Dim i As Integer
        Dim strArrName

        ' Counts down from the year in strAYLeft to 1981, building labels such as 2014 giving
        ' "2014-15". The suffix is the last two digits of the following year, so 1999 gives
        ' "1999-00".
        For i = CInt(strAYLeft) To 1981 Step -1
            strArrName = i.ToString & "-" & Microsoft.VisualBasic.Right(i + 1, 2)
            arlYear.Add(strArrName)
        Next

        ' The ArrayList is turned into a typed String array so the DirectCast below succeeds for
        ' the combo's Items.
        Dim arilYear As Array = arlYear.ToArray(GetType(String))

        Dim cbtYear As New ComboBoxCellType
        cbtYear.Items = DirectCast(arilYear, String())
        sprDepreciation_Sheet1.Columns(0).CellType = cbtYear

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        If activeSpread.Name = "sprInvestment" Then

            DeleteRows(activeSpread)

        ElseIf activeSpread.Name = "sprDeduction" Then

            ''CODE ADDED ON JAN 28,2015
            If sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80G - Donations to Certain Funds, Charitable Institutions" Then
                ' The section text in the active row's first column selects which table's records
                ' for this assessee and year are removed before the grid row itself is deleted.
                StrSql = "Delete from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                RunSql(StrSql)
            ElseIf sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80CCE - Investments and Deposits" Then
                StrSql = "Delete from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                RunSql(StrSql)
            ElseIf sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80D - Mediclaim Insurance Premium" Then
                StrSql = "Delete from Deduction80D where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                RunSql(StrSql)
            End If

            DeleteRows(activeSpread)
            ' The total is rebuilt from scratch by summing column 3 over the non-empty rows; Val
            ' turns blank or non-numeric cells into 0.
            txtDeductibleAmtTotal.Text = 0
            Dim a As Integer
            For a = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(a, 3).Value)
            Next

        Else

            DeleteRows(activeSpread)

        End If

    End Sub

    Private Sub frmDeduction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

        ' The index form is only shown again when closing is not part of next, back or Ctrl
        ' navigation.
        If blnNext = False And blnBack = False And blnCrtl = False Then

            frmAssesseeIndex.Visible = True

            If strFormStatus = "True" Then

                frmAssesseeIndex.WindowState = FormWindowState.Normal
                frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen

            Else

                frmAssesseeIndex.WindowState = FormWindowState.Maximized

            End If
        End If
    End Sub

    Private Sub frmDeduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Ctrl checks come first, so any key pressed while Ctrl is held toggles the panel, and
        ' Ctrl with a function key never reaches the branches below.
        If e.Control = True And grbCrtl.Visible = False Then

            grbCrtl.Visible = True
            grbCrtl.Size = New Point(930, 42)

        ElseIf e.Control = True And grbCrtl.Visible = True Then

            grbCrtl.Visible = False
            blnCrtl = False

        ElseIf e.KeyCode = Keys.F5 Then

            TsbHome_Click(sender, e)

        ElseIf e.KeyCode = Keys.F6 Then

            btnSalary_Click(sender, e)

        ElseIf e.KeyCode = Keys.F7 Then

            btnHP_Click(sender, e)

        ElseIf e.KeyCode = Keys.F8 Then

            btnBusiness_Click(sender, e)

        ElseIf e.KeyCode = Keys.F9 Then

            btnCG_Click(sender, e)

        ElseIf e.KeyCode = Keys.F10 Then

            btnOS_Click(sender, e)

        ElseIf e.KeyCode = Keys.F12 Then

            btnTaxDetails_Click(sender, e)

        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then

            TsbNext_Click(sender, e)

        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then

            TsbBack_Click(sender, e)

        End If
    End Sub

    Private Sub frmDeduction_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Escape acts on key release and goes back like the Back button.
        If e.KeyCode = Keys.Escape Then

            TsbBack_Click(sender, e)

        End If

    End Sub
End Class
