' Drives the tax detail form's interactions: a button that shows or hides the tax details panel,
' one that opens the TDS details form, and a keyboard handler for shortcuts. Closing the form is
' steered by the shared flags blnAdvTaxCalc, blnBack and blnCrtl. Either advance-tax details are
' populated, or the data is saved and the assessee index is reopened. The F6 to F11 shortcuts set
' blnCrtl before calling SaveData and Close. As a result, FormClosing saves again but does not
' bring up the index on top of the form just opened.
Option Explicit On
Imports WAProAPI
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports RestSharp
Imports System.Data.Odbc
Imports System.Threading.Thread

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub btnTaxDetails_Click(sender As Object, e As EventArgs) Handles btnTaxDetails.Click
        ' Works as a toggle: the panel's own visibility decides whether this click opens it, with
        ' fixed placement and a "<<" caption, or hides it with a ">>" caption.
        If grbTaxDetails.Visible = False Then
            grbTaxDetails.Visible = True
            grbTaxDetails.Location = New Point(395, 100)
            grbTaxDetails.Size = New Point(550, 330)
            grbTaxDetails.BringToFront()
            btnTaxDetails.Text = "<<"
            GroupBoxOpen(btnTaxDetails)
        Else
            grbTaxDetails.Visible = False
            btnTaxDetails.Text = ">>"
            GroupBoxClose(btnTaxDetails)
        End If
        ' Runs after either branch, so the statement-of-income panel is refreshed whether the
        ' details panel has just opened or closed.
        ShowGrbStatementofIncome()
    End Sub

    Private Sub btnTDSDetails_Click(sender As Object, e As EventArgs) Handles btnTDSDetails.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

    Private Sub frmTaxDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The advance-tax path clears its flag and skips SaveData, so the next ordinary close
        ' saves again.
        If blnAdvTaxCalc = True Then
            PopulateAdvTaxCalcDetails()
            blnAdvTaxCalc = False
        Else
            SaveData()
            ' The index is reopened only when neither blnBack nor blnCrtl has been set by the code
            ' that started the close.
            If blnBack = False And blnCrtl = False Then
                frmAssesseeIndex.Show()
            End If
        End If

    End Sub

    Private Sub frmTaxDetail_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyValue 18 is the Alt key. Pressing it reveals the shortcut hint buttons, and the Pt4
        ' to Pt6 hints appear only when their matching buttons are already visible.
        If e.KeyValue = 18 Then
            btnPt1.Visible = True
            btnPt2.Visible = True
            btnPt3.Visible = True
            If btnForm16.Visible = True Then
                btnPt4.Visible = True
            End If
            If btnForm10E.Visible = True Then
                btnPt5.Visible = True
            End If
            If btnAOPBOI.Visible = True Then
                btnPt6.Visible = True
            End If
            btnS.Visible = True
            btnP.Visible = True
            btnL.Visible = True
            btnB.Visible = True
            btnU.Visible = True
            btnA.Visible = True
            btnM.Visible = True
        ElseIf e.KeyCode = Keys.ControlKey And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(1009, 46)
        ElseIf e.KeyCode = Keys.ControlKey And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 leaves blnCrtl unset, so FormClosing also reopens the index after its own
            ' SaveData.
            SaveData()
            frmAssesseeIndex.Show()
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
            Close()
        ElseIf e.KeyCode = Keys.F6 Then
            blnCrtl = True
            SaveData()
            frmSalary.Show()
            frmSalary.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F7 Then
            blnCrtl = True
            SaveData()
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F8 Then
            blnCrtl = True
            SaveData()
            frmBusiness.Show()
            frmBusiness.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F9 Then
            blnCrtl = True
            SaveData()
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F10 Then
            blnCrtl = True
            SaveData()
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.F11 Then
            blnCrtl = True
            SaveData()
            frmDeduction.Show()
            frmDeduction.BringToFront()
            Me.Close()
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            ' Alt+Left is handled like the toolbar back button.
            TsbBack_Click(sender, e)
        Else
            ' Any other key hides every hint button, including V, Print and E, which the Alt
            ' branch never shows. With Alt+S, for example, the key is S rather than Alt, so the
            ' hints are hidden first and the checks below then still run.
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
        If e.Alt = True And e.KeyCode = Keys.T Then
            frmTDSDetails.Show()
            frmTDSDetails.BringToFront()
        End If

        If e.Alt = True And e.KeyCode = Keys.S Then
            ContextMenuStrip2.Visible = True
            ' ContextMenu records which letter opened the menu, numbered 1 for S through 7 for M.
            ContextMenu = 1
        End If
        If e.Alt = True And e.KeyCode = Keys.P Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 2
        End If
        If e.Alt = True And e.KeyCode = Keys.L Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 3
        End If
        If e.Alt = True And e.KeyCode = Keys.B Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 4
        End If
        If e.Alt = True And e.KeyCode = Keys.U Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 5
        End If
        If e.Alt = True And e.KeyCode = Keys.A Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 6
        End If
        If e.Alt = True And e.KeyCode = Keys.M Then
            ContextMenuStrip2.Visible = True
            ContextMenu = 7
        End If
        If e.Alt = True And e.KeyCode = Keys.D1 Then
            ' Alt with a digit calls the matching button handler directly, whatever that button's
            ' visibility.
            btnReturnOfIncome_Click(sender, e)
        End If
        If e.Alt = True And e.KeyCode = Keys.D2 Then
            btnChallan280_Click(sender, e)
        End If
        If e.Alt = True And e.KeyCode = Keys.D3 Then
            btnChallan281_Click(sender, e)
        End If
        If e.Alt = True And e.KeyCode = Keys.D4 Then
            btnForm16_Click(sender, e)
        End If
        If e.Alt = True And e.KeyCode = Keys.D5 Then
            btnForm10E_Click(sender, e)
        End If

    End Sub

    Private Sub frmTaxDetail_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Escape is caught on key-up, and the close goes through FormClosing, so the save and
        ' navigation rules there still apply.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
