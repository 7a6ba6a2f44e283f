' Lets the user step through a tab control's pages with Previous and Next buttons, stopping at
' either end. Also sets tooltip labels on the name text boxes when the mouse enters them and draws
' those tooltips in the standard way. A pair of helpers enlarges a control to three times its
' height and brings it to the front, then shrinks it back.
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.IE

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call MinimisedSprad afterwards to restore the size: a height of 100 becomes 300 here and
    ''' returns to 100 there.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub

    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    Private Sub TextBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(Me.txtFirstName, "First Name")
    End Sub

    Private Sub TextBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(Me.txtMiddleName, "Middle Name")
    End Sub

    Private Sub TextBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(Me.txtLastName, "Last Name")
    End Sub

    ''' <summary>
    ''' This event fires only when the tooltip is owner-drawn.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' On the first page (index 0) the click does nothing.
        If (Me.TabControl1.SelectedIndex > 0) Then
            Me.TabControl1.SelectTab(Me.TabControl1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' On the last page (index TabCount - 1) the click does nothing.
        If (Me.TabControl1.SelectedIndex < (Me.TabControl1.TabCount - 1)) Then
            Me.TabControl1.SelectTab(Me.TabControl1.SelectedIndex + 1)
        Else

        End If
    End Sub

End Class
