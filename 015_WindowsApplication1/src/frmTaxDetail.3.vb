' Handles keyboard shortcuts and return-date checks for the tax detail form. KeyDown goes through
' one If/ElseIf chain. Holding Alt shows the shortcut hint buttons, Ctrl toggles the control
' group, and F5 to F11 save the data, open another form and close this one. After the chain,
' separate checks handle Alt+letter, which opens ContextMenuStrip2 with an index, and Alt+digit,
' which runs a document button's handler. The two Validating handlers use IsValidDate to keep
' focus on a malformed date.
Imports System.ComponentModel
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub frmTaxDetail_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys.Menu is the Alt key. Hints 4 to 6 appear only when their matching document buttons
        ' are visible.
        If e.KeyValue = Keys.Menu Then
            btnPt1.Visible = True
            btnPt2.Visible = True
            btnPt3.Visible = True
            If btnForm16.Visible = True Then btnPt4.Visible = True
            If btnForm10E.Visible = True Then btnPt5.Visible = True
            If btnAOPBOI.Visible = True Then btnPt6.Visible = True
            btnS.Visible = True
            btnP.Visible = True
            btnL.Visible = True
            btnB.Visible = True
            btnU.Visible = True
            btnA.Visible = True
            btnM.Visible = True
        ElseIf e.KeyCode = Keys.ControlKey And Not grbCrtl.Visible Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(1009, 46)
        ElseIf e.KeyCode = Keys.ControlKey And grbCrtl.Visible Then
            grbCrtl.Visible = False
        ElseIf e.KeyCode = Keys.F5 Then
            ' SaveData runs before Close so edits are stored before leaving. F5 does not set
            ' blnCrtl, but F6 to F11 do.
            SaveData()
            frmAssesseeIndex.Show()
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            Me.blnCrtl = True
            SaveData()
            frmSalary.Show()
            frmSalary.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F7 Then
            Me.blnCrtl = True
            SaveData()
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F8 Then
            Me.blnCrtl = True
            SaveData()
            frmBusiness.Show()
            frmBusiness.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.blnCrtl = True
            SaveData()
            ' These are string comparisons, which order correctly only because the year comes
            ' first in a fixed-width form. For example, "2025-26" opens frmCapitalGain25,
            ' "2022-23" opens frmCapitalGain and "2020-21" opens frmCapitalGain19.
            If strAY >= "2026-27" Then
                frmCapitalGain26.Show()
                frmCapitalGain26.BringToFront()

            ElseIf strAY >= "2025-26" Then
                frmCapitalGain25.Show()
                frmCapitalGain25.BringToFront()

            ElseIf strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
            Me.Close()
        ElseIf e.KeyCode = Keys.F10 Then
            Me.blnCrtl = True
            SaveData()
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F11 Then
            Me.blnCrtl = True
            SaveData()
            frmDeduction.Show()
            frmDeduction.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then

            ' Alt+Left behaves the same as clicking the back toolbar button.
            Call TsbBack_Click(sender, e)
        Else
            ' Any other key hides every hint button. This includes btnV, btnPrint and btnE, which
            ' the Alt branch never shows.
            btnPt1.Visible = False
            btnPt2.Visible = False
            btnPt3.Visible = False
            btnPt4.Visible = False
            btnPt5.Visible = False
            btnPt6.Visible = False
            btnS.Visible = False
            btnP.Visible = False
            btnL.Visible = False
            btnB.Visible = False
            btnU.Visible = False
            btnA.Visible = False
            btnM.Visible = False
            btnV.Visible = False
            btnPrint.Visible = False
            btnE.Visible = False

        End If

        ' These checks run after the chain above. An Alt+letter press therefore first hides the
        ' hints in the Else branch, then acts here.
        If e.Alt = True AndAlso e.KeyCode = Keys.T Then
            frmTDSDetails.Show()
            frmTDSDetails.BringToFront()
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.S Then
            ' The ContextMenu field records which letter opened the strip: 1 to 7 for S, P, L, B,
            ' U, A and M.
            ContextMenuStrip2.Visible = True

            ContextMenu = 1
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.P Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 2
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.L Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 3
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.B Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 4

        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.U Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 5
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.A Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 6
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.M Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 7

        End If
        ' Alt+1 to Alt+5 call the click handlers directly, whether or not the buttons are visible.
        If e.Alt = True AndAlso e.KeyCode = Keys.D1 Then
            btnReturnOfIncome_Click(sender, e)
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.D2 Then
            btnChallan280_Click(sender, e)
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.D3 Then
            btnChallan281_Click(sender, e)

        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.D4 Then
            btnForm16_Click(sender, e)
        End If
        If e.Alt = True AndAlso e.KeyCode = Keys.D5 Then
            btnForm10E_Click(sender, e)
        End If
    End Sub
    Private Sub frmTaxDetail_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape is handled on key release and closes the form without calling SaveData.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    Private Sub mskReturnDate_Validating(sender As Object, e As CancelEventArgs) Handles mskReturnDate.Validating
        ' Setting e.Cancel keeps focus in the box until the date parses.
        If Not IsValidDate(mskReturnDate.Text) Then
            MessageBox.Show("Enter a valid return date (dd/mm/yyyy).")
            e.Cancel = True
        End If
    End Sub

    Private Sub mskDueDate_Validating(sender As Object, e As CancelEventArgs) Handles mskDueDate.Validating
        If Not IsValidDate(mskDueDate.Text) Then
            MessageBox.Show("Enter a valid due date (dd/mm/yyyy).")
            e.Cancel = True
        End If
    End Sub
    Private Function IsValidDate(input As String) As Boolean
        Dim dt As DateTime

        ' The text must match dd/MM/yyyy exactly. "05/03/2024" passes. "5/3/2024" fails because
        ' two digits are required, and "31/02/2024" fails because that day does not exist.
        Return DateTime.TryParseExact(
        input,
        "dd/MM/yyyy",
        Globalization.CultureInfo.InvariantCulture,
        Globalization.DateTimeStyles.None,
        dt
    )
    End Function

End Class
