' Wires the screen's grids, panels and text boxes to small handlers that grow sheets, move focus,
' show or hide panels and keep derived totals current. The one piece of shared state is
' activeSpread. Each MouseDown handler records the grid it was pressed on, and the context-menu
' items then insert rows into, or print, whichever grid was recorded last. So a press on a grid
' must come before a menu choice. Totals are rebuilt from their inputs on every change rather than
' adjusted by the difference.
Imports BriteRexAPI
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Xml
Imports Vb = Microsoft.VisualBasic
Imports WindowsApplication1.Connect
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ' Handlers of this screen's events that its own files do not hold: the same members of
    ' frmUtilizationOfFund22 and frmUtilizationOfFund23, whose screens share these controls.

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Acts on the grid last recorded by a MouseDown handler. Since those handlers open this
        ' menu, that is the grid the user right-clicked.
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' activeSpread must already be set by a MouseDown handler. Only a grid whose Name is exactly
    ''' "sprER" gets the year, name and revenue-account title. Every other grid gets an empty
    ''' heading and a fixed program-name string as the third argument.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If (activeSpread.Name = "sprER") Then
            ' Spread's print text treats /n as a line break and /c as centring, so this lays out
            ' blank lines, the year, the name, then a centred caption.
            Dim heading As String = "/n /n " + "A.Y : " + strAY + "/n /n Name  : " + strAssesseeName + _
                                    "/n /c Amount applied to Charitable or religious purpose in India during the " + _
                                    "Previous Year  Revenue Account./n/n/n     "
            PrintSpr(activeSpread, heading, "")
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If
    End Sub

    ''' <summary>
    ''' Same call as the non-"sprER" branch above, with no name check, so any recorded grid prints
    ''' without the title.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    ''' <summary>
    ''' Shows grbAI at a fixed place and size and brings it to the front, so it covers whatever
    ''' panel is showing.
    ''' </summary>
    Private Sub btnAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAI.Click
        grbAI.Visible = True
        grbAI.Location = New Point(16, 100)
        grbAI.Size = New Point(970, 600)
        grbAI.BringToFront()
    End Sub

    ''' <summary>
    ''' The hover and leave pairs for btnCancel, btnImportXML and btnSave all hand the button to the
    ''' shared MouseHoverEvent and MouseLeaveEvent helpers, so the three get the same treatment.
    ''' </summary>
    Private Sub btnCancel_MouseHover(sender As Object, e As System.EventArgs) Handles btnCancel.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCancel.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Only hides the group; the values typed into its controls stay for the next time it is shown.
    ''' </summary>
    Private Sub btnEC19Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEC19Close.Click
        grbEC19.Visible = False
    End Sub

    Private Sub btnImportXML_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImportXML_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The panel is sized from pnlUtilization at click time, 50 pixels narrower (1000 gives 950).
    ''' sprAccumulated takes the same width so the grid fills the panel. A later resize of
    ''' pnlUtilization is not followed.
    ''' </summary>
    Private Sub btnSchI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchI.Click
        pnlDetails.Visible = True
        pnlDetails.Location = New Point(20, 224)
        pnlDetails.Size = New Size(pnlUtilization.Width - 50, 520)
        sprAccumulated.Width = pnlDetails.Width
        pnlDetails.BringToFront()
    End Sub

    ''' <summary>
    ''' Label91 serves as a large help overlay while the pointer is over the combo, and MouseLeave
    ''' hides it. Its size and place are reset on each hover.
    ''' </summary>
    Private Sub cboReturnFurnished_MouseHover(sender As Object, e As EventArgs) Handles cboReturnFurnished.MouseHover
        Label91.Visible = True
        Label91.Size = New Point(920, 229)
        Label91.Location = New Point(12, 34)
    End Sub

    Private Sub cboReturnFurnished_MouseLeave(sender As Object, e As EventArgs) Handles cboReturnFurnished.MouseLeave
        Label91.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the checklist document through the system's default handler for web addresses.
    ''' </summary>
    Private Sub Label90_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        System.Diagnostics.Process.Start("https://downloads.example/temp/ITR7_Checklist.pdf")
    End Sub

    ''' <summary>
    ''' Opens the instructions document the same way.
    ''' </summary>
    Private Sub lblInstruction_Click(sender As Object, e As EventArgs) Handles lblInstruction.Click
        System.Diagnostics.Process.Start("https://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf")
    End Sub

    ''' <summary>
    ''' Spread raises Advance when the user moves past the last cell or back past the first. Only a
    ''' forward move (AdvanceNext) appends one empty row, so entry can go on. Each Advance handler
    ''' below follows this rule for its own sheet.
    ''' </summary>
    Private Sub spr115TDDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr115TDDetails.Advance

        If e.AdvanceNext = True Then
            spr115TDDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' When a drop-down closes, a simulated Tab moves on to the next cell so the user need not
    ''' press it. SendKeys goes to whichever window has focus at that moment.
    ''' </summary>
    Private Sub sprAccumulated_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAccumulated.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprERDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprERDetails.Advance
        If e.AdvanceNext = True Then
            sprERDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Records this grid for the print and insert items but, unlike the other MouseDown handlers,
    ''' opens no menu.
    ''' </summary>
    Private Sub sprERDetails_PointA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprERDetails.MouseDown
        activeSpread = sprERDetails
    End Sub

    Private Sub sprIncUS10_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncUS10.Advance
        If e.AdvanceNext = True Then
            sprIncUS10_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the exempt total from zero on each edit. It sums column 1 of rows 0 to
    ''' NonEmptyRowCount-1 through Val, so blank or non-numeric cells add 0. For example, 40000 and
    ''' 15000 give 55000.
    ''' </summary>
    Private Sub sprIncUS10_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncUS10.EditChange
        Dim i As Int32
        txtUs10ExemptAmtTotal.Text = 0
        For i = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' While focused, the grid grows to 175 pixels and comes to the front to overlap its
    ''' neighbours; Leave shrinks it back to 56.
    ''' </summary>
    Private Sub sprIncUS10_GotFocus(sender As Object, e As EventArgs) Handles sprIncUS10.GotFocus
        sprIncUS10.Height = 175
        sprIncUS10.BringToFront()
    End Sub

    Private Sub sprIncUS10_Leave(sender As Object, e As EventArgs) Handles sprIncUS10.Leave
        sprIncUS10.Height = 56
    End Sub

    Private Sub sprOtherDetails1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherDetails1.Advance
        If e.AdvanceNext Then
            sprOtherDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOtherDetails1_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherDetails1.ComboCloseUp
        SendKeys.Send("{Tab}")

    End Sub

    Private Sub sprPartB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartB.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Control.MouseButtons reads the buttons held now. A right press opens ContextMenuStrip1 at
    ''' the click point, relative to this grid, and any other press hides the menu. The grid is
    ''' recorded last, before any item can be clicked. The MouseDown handlers below repeat this.
    ''' </summary>
    Private Sub sprPartB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartB.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartB
    End Sub

    Private Sub sprPartC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartC.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartC_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartC.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartC
    End Sub

    Private Sub sprPartD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartD.Advance
        If e.AdvanceNext Then
            sprPartD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPartD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartD.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartD_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartD.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartD
    End Sub

    Private Sub sprProjectDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProjectDetails.Advance
        If e.AdvanceNext Then
            sprProjectDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Picking a category in column 1 gives that row's column 2 its own list of sub-choices.
    ''' Close-ups in other columns change nothing. A new ComboBoxCellType per row lets rows hold
    ''' different lists; Editable allows typing and MaxDrop shows up to 15 items. For example,
    ''' RESEARCH gives four research entries.
    ''' </summary>
    Private Sub sprProjectDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProjectDetails.ComboCloseUp
        Dim lstItems As String() = Nothing
        If e.Column = 1 Then
            ' Cleared first so a choice from the previous category cannot stay beside the new one.
            sprProjectDetails_Sheet1.Cells(e.Row, 2).Text = ""
            Dim cmb As New ComboBoxCellType
            cmb.ListWidth = 0
            cmb.MaxDrop = 15
            cmb.Editable = True
            ' A category outside these cases leaves lstItems as Nothing, and that is what the cell
            ' receives as its list.
            Select Case sprProjectDetails_Sheet1.Cells(e.Row, 1).Text
                Case "CHARITABLERELIGIOUS"
                    ' Each entry is a description and a code joined by a hyphen, e.g.
                    ' "Education-iB".
                    lstItems = {"Relief of the poor-iA", "Education-iB", "Medical Relief-iC", "Preservation of environment including watersheds, forests and  wildlife-iD", "Preservation of monuments or places or objects of artistic or historic interest-iE", "Object of general public utility-iF", "YOGA-Yoga", "Religious-RELIGIOUS"}
                Case "RESEARCH"
                    lstItems = {"Scientific Research-iiiA", "Social Research-iiiB", "Statistical research-iiiC", "Any other research-iiiD"}
                Case "NEWSAGENCY"
                    lstItems = {"News Agency-NEWSAGENCY"}
                Case "PROFESSIONALBODIES"
                    lstItems = {"Law-vA", "Medicine-vB", "Accountancy-vC", "Engineering-vD", "Architecture-vE", "Company secretaries-vF", "Chemistry-vG", "Materials management-vH", "Town planning-vI", "Any other profession-vJ"}
                Case "TRADEUNION"
                    lstItems = {"Trade union-TRADEUNION"}
                Case "POLITICAL"
                    lstItems = {"Political party-POLITICAL_PARTY"}
                Case "ELECTORALTRUST"
                    lstItems = {"Electoral trust-ELECTORALTRUST"}
                Case "OTHERS"
                    lstItems = {"Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA", "Infrastructure Debt fund u/s 1047-ixB", "Any other-OTH"}
            End Select
            cmb.Items = lstItems
            sprProjectDetails_Sheet1.Cells(e.Row, 2).CellType = cmb
        End If
    End Sub

    Private Sub sprRegApprUnderITADtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderITADtls.Advance
        If e.AdvanceNext = True Then
            sprRegApprUnderITADtls_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRegApprUnderOthITADtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderOthITADtls.Advance
        If e.AdvanceNext = True Then
            sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointA.Advance
        If e.AdvanceNext Then
            sprSchK_PointA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each Schedule K grid, PointA to PointD, calls MaximiseSpread on Enter and MinimisedSprad on
    ''' Leave, so both calls must stay paired per grid.
    ''' </summary>
    Private Sub sprSchK_PointA_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointA.Enter
        MaximiseSpread(sprSchK_PointA)

    End Sub

    Private Sub sprSchK_PointA_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointA.Leave
        MinimisedSprad(sprSchK_PointA)

    End Sub

    Private Sub sprSchK_PointA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointA.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointA
    End Sub

    Private Sub sprSchK_PointB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointB.Advance
        If e.AdvanceNext Then
            sprSchK_PointB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointB_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchK_PointB.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprSchK_PointB_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointB.Enter
        MaximiseSpread(sprSchK_PointB)

    End Sub

    Private Sub sprSchK_PointB_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointB.Leave
        MinimisedSprad(sprSchK_PointB)

    End Sub

    Private Sub sprSchK_PointB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointB.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointB
    End Sub

    Private Sub sprSchK_PointC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointC.Advance
        If e.AdvanceNext Then
            sprSchK_PointC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointC_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointC.Enter
        MaximiseSpread(sprSchK_PointC)
    End Sub

    Private Sub sprSchK_PointC_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointC.Leave
        MinimisedSprad(sprSchK_PointC)

    End Sub

    Private Sub sprSchK_PointC_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointC.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointC
    End Sub

    Private Sub sprSchK_PointD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointD.Advance
        If e.AdvanceNext Then
            sprSchK_PointD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointD_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointD.Enter
        MaximiseSpread(sprSchK_PointD)

    End Sub

    Private Sub sprSchK_PointD_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointD.Leave
        MinimisedSprad(sprSchK_PointD)
    End Sub

    Private Sub sprSchK_PointD_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointD.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointD
    End Sub

    Private Sub sprSchduleIE3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchduleIE3.Advance
        If e.AdvanceNext Then
            sprSchduleIE3_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same right-click and record pattern as sprPartB, for the schedule grids.
    ''' </summary>
    Private Sub sprSchduleIE3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchduleIE3.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE3, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If

        activeSpread = sprSchduleIE3
    End Sub

    Private Sub sprSchduleIE4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchduleIE4.Advance
        If e.AdvanceNext Then
            sprSchduleIE4_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchduleIE4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchduleIE4.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE4, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE4
    End Sub

    ''' <summary>
    ''' Any of eight boxes fires this, but only txtSchECCapitalWork19, txtECAcqtFixAsst,
    ''' txtECExetnus111A and txtECOtherCapitalExp feed the sum. The other four just recompute the
    ''' same figure. Val reads blanks as 0, so 1000, 500, blank and 250 give 1750.
    ''' </summary>
    Private Sub txtSchECCapitalWork19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtECAcqtFixAsst.TextChanged, txtECBorrowedFund.TextChanged, txtECEarlierYrIncUpto15Per.TextChanged, txtECExetnus111A.TextChanged, txtECIncDeemdPrcdngYr.TextChanged, txtECOtherCapitalExp.TextChanged, txtECTotOthInc.TextChanged, txtSchECCapitalWork19.TextChanged
        txtECTotofOthCapExp.Text = Val(txtSchECCapitalWork19.Text) + Val(txtECAcqtFixAsst.Text) + Val(txtECExetnus111A.Text) + Val(txtECOtherCapitalExp.Text)
    End Sub

    ''' <summary>
    ''' Sets the accumulated amount to 15 percent of the income held under trust. Math.Round sends
    ''' exact halves to the even number: 10010 gives 1501.5, stored as 1502, and 10030 gives 1504.5,
    ''' stored as 1504.
    ''' </summary>
    Private Sub txtIncomeHeldUnderTrust_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeHeldUnderTrust.TextChanged
        ' A zero, blank or non-numeric entry returns early, so the accumulated total keeps its
        ' last value instead of going to 0.
        If Val(txtIncomeHeldUnderTrust.Text) = 0 Then Return
        txtAmtAccumulatedAmtTotal.Text = Math.Round((Val(txtIncomeHeldUnderTrust.Text) * 15) / 100)
    End Sub

End Class
