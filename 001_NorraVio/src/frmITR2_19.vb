' A Windows Forms class that declares a set of input controls (text boxes, combo boxes, labels,
' tab pages and FarPoint Spread grids) and wires a few of them to handlers. Hovering over the name
' boxes attaches tooltip text, and the tooltip paints itself through its Draw handler. The Prev
' and Next buttons step the tab control one page at a time and stay within its range. Being
' Partial, the class merges with any other Partial declarations of the same name into one form
' type.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared WithEvents so that methods of this class can bind to its events
    ''' through Handles clauses. Friend lets code in the same assembly reach it.
    ''' </summary>
    Friend WithEvents grbITRDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnITRDetails As System.Windows.Forms.Button
    Friend WithEvents txtITRDetails As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A FarPoint Spread grid is declared next to a SheetView field, the library's object that
    ''' holds one sheet's rows, columns and cells.
    ''' </summary>
    Friend WithEvents sprITRDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents sprCG112A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG112A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCostAcqWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost112A As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr112A As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer112A As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions112A As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue112A As System.Windows.Forms.TextBox
    Friend WithEvents txtBalance112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyPension As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents txtDeductionUs57iia As System.Windows.Forms.TextBox
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents cboNonResJuri As System.Windows.Forms.ComboBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Label397 As System.Windows.Forms.Label
    Friend WithEvents Label322 As System.Windows.Forms.Label
    Friend WithEvents Label320 As System.Windows.Forms.Label
    Friend WithEvents Label318 As System.Windows.Forms.Label
    Friend WithEvents Label314 As System.Windows.Forms.Label
    Friend WithEvents Label312 As System.Windows.Forms.Label
    Friend WithEvents Label310 As System.Windows.Forms.Label
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents sprCG115AD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG115AD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label398 As System.Windows.Forms.Label
    Friend WithEvents Label399 As System.Windows.Forms.Label
    Friend WithEvents Label400 As System.Windows.Forms.Label
    Friend WithEvents Label401 As System.Windows.Forms.Label
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents Label403 As System.Windows.Forms.Label
    Friend WithEvents Label404 As System.Windows.Forms.Label
    Friend WithEvents Label405 As System.Windows.Forms.Label
    Friend WithEvents Label406 As System.Windows.Forms.Label
    Friend WithEvents Label407 As System.Windows.Forms.Label
    Friend WithEvents txtBalance115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostAcqWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue115AD As System.Windows.Forms.TextBox
    Friend WithEvents Label408 As System.Windows.Forms.Label
    Friend WithEvents Label409 As System.Windows.Forms.Label
    Friend WithEvents cboUnlisted As System.Windows.Forms.ComboBox
    Friend WithEvents cboDirector As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Sets the tooltip text each time the pointer enters the box. The text is registered on the
    ''' first entry, so the tip can still appear during that same hover after the tooltip's delay.
    ''' Later calls just reassign the same string.
    ''' </summary>
    Private Sub txtFirstName_MouseEnter(sender As Object, e As EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(Me.txtFirstName, "First Name")
    End Sub

    Private Sub txtMiddleName_MouseEnter(sender As Object, e As EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(Me.txtMiddleName, "Middle Name")
    End Sub

    Private Sub txtLastName_MouseEnter(sender As Object, e As EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(Me.txtLastName, "Last Name")
    End Sub


    ''' <summary>
    ''' Raised only when the tooltip's OwnerDraw is on, and then nothing is painted unless asked.
    ''' Background, border and text are drawn in that order, with the text last so the background
    ''' does not cover it.
    ''' </summary>
    Private Sub ToolTip1_Draw(sender As Object, e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' The guard keeps the target index at zero or above, because SelectTab throws for an
        ' out-of-range index. On the first tab, or with no tab selected (index -1), the click does
        ' nothing.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)

        End If


    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' This is the upper bound. With three tabs, TabCount - 1 is 2, so a click on index 1 moves
        ' to 2, and a click on index 2 does nothing. With no tabs both sides are -1 and the test
        ' fails.
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)

        End If
    End Sub

End Class
