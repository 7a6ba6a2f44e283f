' Runs the capital gain form's loading, keyboard shortcuts and closing. On load it builds the
' caption from shared assessee values, sets a tooltip on txtAgriLandExempt and runs the setup
' routines with blnFormLoad set to True, clearing it afterwards. Key presses toggle the grbCrtl
' panel or pass on to other click handlers, and closing shows frmAssesseeIndex again.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub frmCapitalGain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True
        ' strFormStatus is compared as text, so only the exact string "True" restores this form's
        ' normal size and moves it to the index form's position; any other value maximizes the
        ' index form instead.
        If strFormStatus = "True" Then
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub frmCapitalGain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This test comes before the function keys, so any key held with Control, Ctrl+F5
        ' included, only toggles the panel.
        If e.Control And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            ' The panel is resized to 955 by 42 each time it is shown.
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.Control And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            btnOS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt Then
            picPreviousData_Click(sender, e)
        End If
    End Sub

    Private Sub frmCapitalGain_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape is handled on key up, apart from the key-down shortcuts.
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub frmCapitalGain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Capital Gain - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen

        Dim txtString As String
        txtString = "2 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than ten thousand but less than 1 lakh " & vbNewLine & _
                    "6 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 1 lakh but less than 10 lakh" & vbNewLine & _
                    "8 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 10 lakh"

        ToolTip1.SetToolTip(txtAgriLandExempt, txtString)

        DefaultSetting()
        blnFormLoad = True
        LoadDeemedCapital()
        LoadCapitalGains()
        ImprovementYear()
        ResetChanges(FormChangedComponent1)
        ' The column index equals the count of non-empty columns, so with data in columns 0 to 2
        ' the cursor starts at row 0, column 3.
        sprCapitalGain_Sheet1.SetActiveCell(0, sprCapitalGain_Sheet1.NonEmptyColumnCount)
        blnFormLoad = False
    End Sub
End Class
