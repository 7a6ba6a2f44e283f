' Handles keyboard shortcuts, a context-menu row insert and the initial window setup for the
' business/profession form. Key presses route to the same click handlers the toolbar and section
' buttons use, so shortcuts and clicks share one navigation path. DefaultSetting sizes and titles
' the window, restyles its controls, fills the sheet's first cell from the assessee data and
' clears the blnNext, blnBack and blnCntrl flags.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports BriteRex.API21
Imports BriteRex.frmBootStrap
Imports WAProAPI
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports DataTable = System.Data.DataTable
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports BriteRex.frmAi
Imports BriteRex.BriteRexMain

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form


#Region "KeyDown & Up Events"

    Private Sub frmBusiness_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' The Ctrl checks come first, so any key pressed with Ctrl held, Ctrl+F5 included, toggles
        ' grbCrtl instead of running a shortcut.
        If e.Control = True And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New System.Drawing.Point(955, 42)
            grbCrtl.BringToFront()
        ElseIf e.Control = True And grbCrtl.Visible = True Then
            ' Only this hide path clears blnCntrl; the Else branch below hides the group but
            ' leaves the flag as it was.
            grbCrtl.Visible = False
            blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            Call TsbHome_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.F6 Then
            Call btnSalary_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.F7 Then
            Call btnHP_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.F9 Then
            Call btnCG_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.F10 Then
            Call btnOS_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.F12 Then
            Call btnTaxDetails_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then
            Call TsbNext_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            Call TsbBack_Click(sender, CType(e, EventArgs))
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt Then
            Call picPreviousData_Click(sender, CType(e, EventArgs))
        Else
            ' Any unmapped key, such as F8 or F11, hides the control group.
            grbCrtl.Visible = False
        End If
    End Sub

    Private Sub frmBusiness_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        ' Escape is read on key release and goes back, like Alt+Left.
        If e.KeyCode = Keys.Escape Then
            Call TsbBack_Click(sender, CType(e, EventArgs))
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Rows go into whichever sheet activeSpread currently refers to, not necessarily
        ' sprBusiness.
        BriteRexMain.InsertRows(activeSpread)
    End Sub
#End Region

    Private Sub DefaultSetting()
        ' strFormStatus is compared as text, so only the exact string "True" gives a normal-sized
        ' window.
        If strFormStatus = "True" Then
            WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
            ' Left and Top are copied from frmAssesseeIndex so the form opens where the index form
            ' sits.
            Left = frmAssesseeIndex.Left
            Top = frmAssesseeIndex.Top
        Else
            WindowState = FormWindowState.Maximized
        End If
        If blnNewTaxRegime Then
            Text = "TaxPro IT - Business/Profession - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Text = "TaxPro IT - Business/Profession - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        End If
        TextBackColor(Panel1)
        TextBackColor(txtBussIncome)
        TextBackColor(txtSpecifiedProfit)
        TextBackColor(txtSpeculationProfit)
        MouseLeaveEvent(btnFinancialDesktop)
        MouseLeaveEvent(btnFullScreen)
        MouseLeaveEvent(btnOtherInfo)
        MouseLeaveEvent(btnCommonAddLess)
        MouseLeaveEvent(btnCustomize)
        MouseLeaveEvent(btnMAT)
        MouseLeaveEvent(btnSettOff)
        MouseLeaveEvent(btnSavePartner)
        MouseLeaveEvent(btnCreateTable)
        MouseLeaveEvent(btnClosePartner)
        MouseLeaveEvent(btnDeletePartner)
        MouseLeaveEvent(btnFullScreen)

        MouseLeaveEvent(btnBusiness)
        MouseLeaveEvent(btnSalary)
        MouseLeaveEvent(btnHP)
        MouseLeaveEvent(btnCG)
        MouseLeaveEvent(btnHP)
        MouseLeaveEvent(btnOS)
        MouseLeaveEvent(btnDeduction)
        MouseLeaveEvent(btnTaxDetails)
        MouseLeaveEvent(btnBussMaster)
        MouseLeaveEvent(btnSh)
        MouseLeaveEvent(btnGST)
        MouseLeaveEvent(btnAOPBOI)

        SetSpreadAlternatingRowColor(sprBusiness_Sheet1)
        ' Reading Rows(0) requires dtAssessee to hold at least one row; an empty table throws
        ' here.
        sprBusiness_Sheet1.Cells(0, 0).Text = dtAssessee.Rows(0)("OfficeName").ToString
        ' Resetting these flags keeps earlier navigation or Ctrl state from carrying into a fresh
        ' display.
        blnNext = False
        blnBack = False

        blnCntrl = False
    End Sub

End Class
