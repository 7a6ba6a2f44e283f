' Backs a fund-utilization form that keeps several totals in step as the user types, sends one of
' them back to frmTaxDetail when the form closes, and imports project rows from an XML file. The
' Schedule VC spread handler writes txtVolContribution, which txtTotal_TextChanged combines with
' the application total from txtAmtApplied_TextChanged to produce txt7Total. btnCancel_Click then
' hands txt7Total to frmTaxDetail. The form-level activeSpread field and the single
' ContextMenuStrip1 are shared by every spread MouseDown handler, so the menu is always tied to
' the spread clicked last. The Advance, Enter/Leave and ComboCloseUp handlers make the grids grow
' one row at a time, resize around focus and move on after a dropdown pick.
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving is delegated in full to SaveOrUpdate, which lives elsewhere in this class.
    ''' </summary>
    Public Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveOrUpdate()


    End Sub
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The adjustment is pushed only while frmTaxDetail is open. For example, txt7Total 5000
        ' and business trust income 2000 give an adjustment of 7000. The recalculation and the
        ' 234C interest step then run in that order.
        If frmTaxDetail.Visible = True Then
            frmTaxDetail.txtAOPTrustTotalAdjustment.Text = Val(txt7Total.Text) + Val(txtBusinessTrustIncome.Text)
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234C()
        End If

        ' The form closes whether or not frmTaxDetail was updated.
        Me.Close()

    End Sub
    Private Sub txtIncomeHeldUnderTrust_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A zero or non-numeric entry leaves the accumulated total untouched rather than clearing
        ' it.
        If Val(txtIncomeHeldUnderTrust.Text) <> 0 Then
            ' Takes 15 percent of the income held and rounds it. For example, 12345 gives 1851.75,
            ' which rounds to 1852.
            txtAmtAccumulatedAmtTotal.Text = Math.Round(Val(Val(txtIncomeHeldUnderTrust.Text) * 15) / 100)
        End If
    End Sub

    ''' <summary>
    ''' Although named for Part A, this handler is bound to sprSchJB. The static
    ''' Control.MouseButtons state decides the branch: a right button shows the shared menu at the
    ''' click point relative to the grid, and any other button hides it.
    ''' </summary>
    Private Sub sprPartA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchJB.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        ' activeSpread is set on every click, whatever the button, so it always names the grid
        ' clicked last.
        activeSpread = sprSchJB
    End Sub
    Private Sub sprPartB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartB.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartB
    End Sub
    Private Sub sprPartC_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartC.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartC
    End Sub
    ''' <summary>
    ''' Follows the same right-click pattern for sprSchKPartB but carries no Handles clause in this
    ''' file.
    ''' </summary>
    Private Sub sprSchKPartB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchKPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchKPartB
    End Sub
    Private Sub sprSchjA2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchjA2, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchjA2
    End Sub
#Region "Add one row at a time in spread"

    ''' <summary>
    ''' Advance with AdvanceNext set fires when the user moves forward past the last cell. Adding
    ''' exactly one row lets the grid grow only as data is entered.
    ''' </summary>
    Private Sub sprOtherDetails1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherDetails1.Advance
        If e.AdvanceNext Then
            sprOtherDetails1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprOtherDetails1_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherDetails1.ComboCloseUp
        ' After a dropdown selection closes, a Tab keystroke moves the editor to the next cell.
        ' SendKeys targets whichever window is active.
        SendKeys.Send("{Tab}")

    End Sub
    Private Sub sprPartD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartD.Advance
        If e.AdvanceNext Then
            sprPartD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchK_PointA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointA.Advance
        If e.AdvanceNext Then
            sprSchK_PointA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchK_PointB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointB.Advance
        If e.AdvanceNext Then
            sprSchK_PointB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchK_PointC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointC.Advance
        If e.AdvanceNext Then
            sprSchK_PointC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchK_PointD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchK_PointD.Advance
        If e.AdvanceNext Then
            sprSchK_PointD_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Each Schedule K grid is enlarged by MaximiseSpread on entry and restored by MinimisedSprad
    ''' on leave. The Enter/Leave pairs must stay matched, or a grid stays enlarged.
    ''' </summary>
    Private Sub sprSchK_PointA_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointA.Enter
        MaximiseSpread(sprSchK_PointA)

    End Sub
    Private Sub sprSchK_PointA_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointA.Leave
        MinimisedSprad(sprSchK_PointA)

    End Sub
    Private Sub sprSchK_PointB_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointB.Enter
        MaximiseSpread(sprSchK_PointB)

    End Sub

    Private Sub sprSchK_PointB_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointB.Leave
        MinimisedSprad(sprSchK_PointB)

    End Sub

    Private Sub sprSchK_PointC_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointC.Enter
        MaximiseSpread(sprSchK_PointC)
    End Sub

    Private Sub sprSchK_PointC_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointC.Leave
        MinimisedSprad(sprSchK_PointC)

    End Sub

    Private Sub sprSchK_PointD_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointD.Enter
        MaximiseSpread(sprSchK_PointD)

    End Sub

    Private Sub sprSchK_PointD_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchK_PointD.Leave
        MinimisedSprad(sprSchK_PointD)
    End Sub
    Private Sub sprSchK_PointA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointA.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointA
    End Sub
    Private Sub sprSchK_PointB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointB.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointB
    End Sub
    Private Sub sprSchK_PointC_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointC.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointC
    End Sub
    Private Sub sprSchK_PointD_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchK_PointD.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointD
    End Sub
#Region "Add one row at a time in spread"
    Private Sub sprIncUS10_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprIncUS10_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprIncUS10_Leave(sender As Object, e As System.EventArgs)
        ' Collapses back to a 56-pixel strip when focus leaves; 175 pixels is used while focused.
        sprIncUS10.Height = 56
    End Sub
    Private Sub sprIncUS10_GotFocus(sender As Object, e As System.EventArgs)
        sprIncUS10.Height = 175
        ' Bringing the grid to the front lets the expanded grid overlay neighbouring controls
        ' instead of being hidden under them.
        sprIncUS10.BringToFront()
    End Sub
    Private Sub sprProjectDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProjectDetails.Advance
        If e.AdvanceNext Then
            sprProjectDetails_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Recomputes the derived Schedule VC cells in column 4 on every edit. Subtotals are written
    ''' before the totals that read them: row 1 and row 9 feed row 10, row 12 feeds row 16, and row
    ''' 17 comes last.
    ''' </summary>
    Private Sub sprVC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprVC.Change
        sprVC_Sheet1.Cells(1, 4).Value = Val(sprVC_Sheet1.Cells(2, 4).Value) + Val(sprVC_Sheet1.Cells(3, 4).Value)
        sprVC_Sheet1.Cells(9, 4).Value = Val(sprVC_Sheet1.Cells(5, 4).Value) + Val(sprVC_Sheet1.Cells(6, 4).Value) + Val(sprVC_Sheet1.Cells(7, 4).Value) + Val(sprVC_Sheet1.Cells(8, 4).Value)
        sprVC_Sheet1.Cells(10, 4).Value = Val(sprVC_Sheet1.Cells(1, 4).Value) + Val(sprVC_Sheet1.Cells(9, 4).Value)
        sprVC_Sheet1.Cells(12, 4).Value = Val(sprVC_Sheet1.Cells(13, 4).Value) + Val(sprVC_Sheet1.Cells(14, 4).Value)
        sprVC_Sheet1.Cells(16, 4).Value = Val(sprVC_Sheet1.Cells(12, 4).Value) + Val(sprVC_Sheet1.Cells(15, 4).Value)
        sprVC_Sheet1.Cells(17, 4).Value = Val(sprVC_Sheet1.Cells(10, 4).Value) + Val(sprVC_Sheet1.Cells(16, 4).Value)
        ' Row 20 is 5 percent of row 17, rounded, but never below 100000, and only when row 19 is
        ' positive. For example, row 17 at 3000000 gives 150000, while 1000000 gives 50000, which
        ' is raised to 100000.
        If Val(sprVC_Sheet1.Cells(19, 4).Value) > 0 Then
            sprVC_Sheet1.Cells(20, 4).Value = If(Math.Round(Val(sprVC_Sheet1.Cells(17, 4).Value) * (5 / 100)) < 100000, 100000, Math.Round(Val(sprVC_Sheet1.Cells(17, 4).Value) * (5 / 100)))
        Else
            sprVC_Sheet1.Cells(20, 4).Value = 0
        End If
        ' Row 21 is 30 percent of the positive excess of row 19 over row 20. For example, 250000
        ' less 150000 gives 30000; no excess gives 0.
        If Val(sprVC_Sheet1.Cells(19, 4).Value) - Val(sprVC_Sheet1.Cells(20, 4).Value) > 0 Then
            sprVC_Sheet1.Cells(21, 4).Value = (Val(sprVC_Sheet1.Cells(19, 4).Value) - Val(sprVC_Sheet1.Cells(20, 4).Value)) * (30 / 100)
        Else
            sprVC_Sheet1.Cells(21, 4).Value = 0
        End If

        ' An edit in row 19 rewrites row 20 with the unrounded 5 percent figure or 100000,
        ' regardless of whether row 19 is positive. Row 21 was already computed above from the
        ' earlier row 20 value.
        If e.Row = 19 Then
            If Val(sprVC_Sheet1.Cells(17, 4).Value) * 5 / 100 > 100000 Then
                sprVC_Sheet1.Cells(20, 4).Value = Val(sprVC_Sheet1.Cells(17, 4).Value) * 5 / 100
            Else
                sprVC_Sheet1.Cells(20, 4).Value = 100000
            End If
        End If

        ' Mirrors the spread into the form's text boxes. The 80G corpus is row 2 plus row 13, and
        ' the other corpus is row 3 plus row 14.
        txtCorpusDonationUS80G.Text = Val(sprVC_Sheet1.Cells(2, 4).Value) + Val(sprVC_Sheet1.Cells(13, 4).Value)
        txtCorpusOtherThan80G.Text = Val(sprVC_Sheet1.Cells(3, 4).Value) + Val(sprVC_Sheet1.Cells(14, 4).Value)
        ' The voluntary contribution is row 17 less rows 1, 12 and 21. For example, 500000 -
        ' 100000 - 50000 - 30000 gives 320000.
        txtVolContribution.Text = Val(sprVC_Sheet1.Cells(17, 4).Value) - Val(sprVC_Sheet1.Cells(1, 4).Value) - Val(sprVC_Sheet1.Cells(12, 4).Value) - Val(sprVC_Sheet1.Cells(21, 4).Value)

    End Sub
    ''' <summary>
    ''' Returns True as soon as any filled row in the registration grid holds a code other than
    ''' 10(23AAA) or 13B, and the loop keeps scanning after that. An empty grid, or one holding only
    ''' those two codes, returns False.
    ''' </summary>
    Private Function ScheduleVCExemption() As Boolean
        Dim i As Int16
        ScheduleVCExemption = False
        ' NonEmptyRowCount counts rows up to the last one with data, so blank rows in between are
        ' still visited and count as other codes. The Int16 index caps the scan at 32767 rows.
        For i = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            If sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "10(23AAA)" Or _
                sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "13B" Then
            Else
                ScheduleVCExemption = True
            End If
        Next
    End Function

    Private Sub sprPartD_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPartD.MouseDown
        If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartD
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCancel_MouseHover(sender As Object, e As System.EventArgs) Handles btnCancel.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCancel.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub txtAmtApplied_TextChanged(sender As Object, e As System.EventArgs)
        ' Sums the eight application and accumulation boxes. Val turns blank or non-numeric text
        ' into 0, so an empty box simply adds nothing.
        txtTotal.Text = Val(txtAmtApplied.Text) + Val(txtAmtApplied111A.Text) + Val(txtRepaymentOfLoan.Text) + Val(txtAmtAppliedSpecifiedMode.Text) + Val(txtAmtDeemedToBeApplied.Text) + Val(txtAmtAccumulatedAmtTotal.Text) + Val(txtAmtAccumulated112.Text) + Val(txtAmtExemption11C.Text)
    End Sub
    Private Sub txtTotal_TextChanged(sender As Object, e As System.EventArgs)
        Dim total As Double
        ' Income left unapplied is voluntary contribution plus previous-year aggregate less the
        ' applied total, floored at zero. For example, 100000 + 20000 - 150000 gives -30000, which
        ' becomes 0. Adding 5000 of non-exempt corpus and 2000 of business trust income then gives
        ' 7000.
        total = Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text) - Val(txtTotal.Text)
        If total < 0 Then total = 0
        txt7Total.Text = total + Val(txtCorpusNotExemption.Text) + Val(txtTotalAddition.Text) + Val(txtBusinessTrustIncome.Text)
        ' A second clamp keeps txt7Total from going negative once the added items are included.
        If Val(txt7Total.Text) < 0 Then
            txt7Total.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns True when any row carries the 12A/12AA/12AB code and, in addition, the return is
    ''' under 139-4A or the exemption claimed starts with 23C. The combo test does not depend on the
    ''' row, so the loop effectively only looks for that code.
    ''' </summary>
    Private Function CorpusFundExempt() As Boolean
        Dim i As Int16
        CorpusFundExempt = False
        For i = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            If sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "12A/12AA/12AB" And (cboReturnFurnished.Text = "139-4A" Or cboSecExemptionClaimed.Text.StartsWith("23C")) Then
                CorpusFundExempt = True
            End If
        Next
    End Function
    Private Sub sprAccumulated_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprPartD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartD.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprPartC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartC.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprPartB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartB.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprPartA_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchJB.ComboCloseUp
        SendKeys.Send("{Tab}")
        ' The Part A change handler is invoked directly with Nothing for both arguments, so it
        ' must not rely on sender or e.
        sprPartA_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Picking a category in column 1 rebuilds the column 2 cell as an editable dropdown holding
    ''' only that category's sub-items, each written as description-code. Any earlier column 2 value
    ''' is cleared so a stale sub-item cannot survive a category change.
    ''' </summary>
    Private Sub sprProjectDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProjectDetails.ComboCloseUp
        Dim lstItems As String() = Nothing
        If e.Column = 1 Then
            sprProjectDetails_Sheet1.Cells(e.Row, 2).Text = ""
            Dim cmb As New ComboBoxCellType
            ' MaxDrop 15 limits the open list to fifteen visible entries before it scrolls.
            cmb.ListWidth = 0
            cmb.MaxDrop = 15
            cmb.Editable = True
            Select Case sprProjectDetails_Sheet1.Cells(e.Row, 1).Text
                Case "CHARITABLERELIGIOUS"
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
            ' A category not listed in the Select Case leaves lstItems as Nothing, so the column 2
            ' dropdown has no items.
            cmb.Items = lstItems
            sprProjectDetails_Sheet1.Cells(e.Row, 2).CellType = cmb
        End If
    End Sub
#Region "XML Import"
    ''' <summary>
    ''' Loads project rows from a chosen XML file into sprProjectDetails. On Error Resume Next means
    ''' any failing statement is skipped silently: an unreadable file, or a node with fewer children
    ''' than the branch reads, leaves those cells unchanged without any message.
    ''' </summary>
    Private Sub ImportXML()
        On Error Resume Next
        Dim ofdObj As New OpenFileDialog
        Dim strXMLFilePath As String
        Dim xmlInnerNode As XmlNode
        Dim xmlNodeCount As Integer
        Dim strXMLRoot As XmlDocument = New XmlDocument
        Dim xmlNodeList As XmlNodeList
        Dim i As Integer = 0

        ofdObj.Filter = "XML File (*.xml)|*.XML"
        ofdObj.FilterIndex = 0
        If ofdObj.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        strXMLFilePath = ofdObj.FileName

        ' Guards against an empty file name even after the dialog reports a choice.
        If strXMLFilePath.ToString = "" Then
            MsgBox("Please check whether you have given correct xml file folder path", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' With no resolver, the document cannot pull in external DTDs or entities while loading.
        strXMLRoot.XmlResolver = Nothing
        strXMLRoot.Load(strXMLFilePath)

        ' Matching uses the qualified name, prefix included. A file that binds the same namespace
        ' to a different prefix yields no nodes, and nothing is imported.
        xmlNodeList = strXMLRoot.GetElementsByTagName("ITRForm:ProjectOrInstDtls")
        For Each xmlInnerNode In xmlNodeList
            xmlNodeCount = xmlInnerNode.ChildNodes.Count
            ' A row is added whenever the write position reaches the last row, so the grid keeps
            ' room for the row being filled.
            If i >= sprProjectDetails_Sheet1.RowCount - 1 Then sprProjectDetails_Sheet1.RowCount += 1
            ' Five-child nodes carry no sub-code: children 0 to 4 go to columns 0, 1, 3, 4 and 5,
            ' and column 2 is left untouched. The last child is translated by
            ' GetProjectSectionName.
            If xmlNodeCount = 5 Then
                If xmlInnerNode.ChildNodes.Item(0).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 0).Text = xmlInnerNode.ChildNodes.Item(0).InnerText
                If xmlInnerNode.ChildNodes.Item(1).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 1).Text = xmlInnerNode.ChildNodes.Item(1).InnerText
                If xmlInnerNode.ChildNodes.Item(2).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 3).Text = xmlInnerNode.ChildNodes.Item(2).InnerText
                If xmlInnerNode.ChildNodes.Item(3).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 4).Text = xmlInnerNode.ChildNodes.Item(3).InnerText
                If xmlInnerNode.ChildNodes.Item(4).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 5).Text = GetProjectSectionName(xmlInnerNode.ChildNodes.Item(4).InnerText)

                Continue For
            Else
                ' Six-child nodes map one to one onto columns 0 to 5. The third child is turned
                ' into a display value by GetProjectCode and the sixth by GetProjectSectionName.
                If xmlInnerNode.ChildNodes.Item(0).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 0).Text = xmlInnerNode.ChildNodes.Item(0).InnerText
                If xmlInnerNode.ChildNodes.Item(1).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 1).Text = xmlInnerNode.ChildNodes.Item(1).InnerText
                If xmlInnerNode.ChildNodes.Item(2).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 2).Text = GetProjectCode(xmlInnerNode.ChildNodes.Item(2).InnerText)
                If xmlInnerNode.ChildNodes.Item(3).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 3).Text = xmlInnerNode.ChildNodes.Item(3).InnerText
                If xmlInnerNode.ChildNodes.Item(4).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 4).Text = xmlInnerNode.ChildNodes.Item(4).InnerText
                If xmlInnerNode.ChildNodes.Item(5).InnerText IsNot Nothing Then sprProjectDetails_Sheet1.Cells(i, 5).Text = GetProjectSectionName(xmlInnerNode.ChildNodes.Item(5).InnerText)
            End If
            i += 1
        Next
    End Sub
#End Region
End Class
