' Backs a data-entry form for how a trust applied or accumulated its income. It fills the form's
' own totals, recomputes a voluntary-contribution schedule grid and sends its results to the
' exemption text boxes. When the form is closed through Cancel, it writes an adjustment back to
' frmTaxDetail and has that form recalculate. The grids share one context menu and an activeSpread
' field recording the grid clicked last; several grids add rows as the user tabs past the end.
' Project details can be typed in, with a combo that depends on the category, or imported from an
' XML file whose section codes are turned into readable labels.
Option Explicit On

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All persistence is delegated to SaveOrUpdate; this handler adds no validation of its own.
    ''' </summary>
    Public Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveOrUpdate()
    End Sub

    ''' <summary>
    ''' Even when nothing is saved, the parent tax form is refreshed before closing so it reflects
    ''' this form's totals. Val turns blank or non-numeric text into 0, so an empty box adds
    ''' nothing.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If frmTaxDetail.Visible = True Then
            frmTaxDetail.txtAOPTrustTotalAdjustment.Text = Val(txt7Total.Text) + Val(txtBusinessTrustIncome.Text)
            ' The adjustment box is filled first, then the tax details are recalculated and only
            ' then the 234C interest, in that order.
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234C()
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Blank, zero or non-numeric input returns early and leaves the accumulated total at its
    ''' previous value. Otherwise the total is 15% of the held amount, rounded with Math.Round's
    ''' default round-half-to-even: 250000 gives 37500, and 30 gives 4.5, which becomes 4.
    ''' </summary>
    Private Sub txtIncomeHeldUnderTrust_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeHeldUnderTrust.TextChanged
        If Val(txtIncomeHeldUnderTrust.Text) = 0 Then Return
        txtAmtAccumulatedAmtTotal.Text = Math.Round((Val(txtIncomeHeldUnderTrust.Text) * 15) / 100)
    End Sub
    ''' <summary>
    ''' Every grid MouseDown handler follows this pattern. It checks the form's current MouseButtons
    ''' state rather than e.Button, shows the single shared ContextMenuStrip1 at the click point on
    ''' a right click, and hides it on any other button. activeSpread is set whichever button was
    ''' pressed, so code behind the shared menu can tell which grid was clicked last.
    ''' </summary>
    Private Sub sprSchJB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchJB.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchJB
    End Sub
    Private Sub sprPartB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPartB.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartB
    End Sub
    Private Sub sprPartC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPartC.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartC
    End Sub
    Private Sub sprSchKPartB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchKPartB.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchKPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchKPartB
    End Sub


    Private Sub sprSchjA2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchjA2.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchjA2, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchjA2
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell, so a blank row is
    ''' appended and entry can carry on. Moving backward never adds rows.
    ''' </summary>
    Private Sub sprOtherDetails1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherDetails1.Advance
        If e.AdvanceNext = True Then
            sprOtherDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sends a Tab keystroke once a combo choice is made, so focus leaves the combo cell without a
    ''' further key press.
    ''' </summary>
    Private Sub sprOtherDetails1_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherDetails1.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartD.Advance
        If e.AdvanceNext = True Then
            sprPartD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprIncUS10_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncUS10.Advance
        If e.AdvanceNext = True Then
            sprIncUS10_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Together with GotFocus below, the grid grows to 175 pixels and is brought in front of
    ''' neighbouring controls while focused, then shrinks back to 56 pixels when focus leaves.
    ''' </summary>
    Private Sub sprIncUS10_Leave(sender As Object, e As EventArgs) Handles sprIncUS10.Leave
        sprIncUS10.Height = 56
    End Sub

    Private Sub sprIncUS10_GotFocus(sender As Object, e As EventArgs) Handles sprIncUS10.GotFocus
        sprIncUS10.Height = 175
        sprIncUS10.BringToFront()
    End Sub


    Private Sub sprProjectDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProjectDetails.Advance
        If e.AdvanceNext = True Then
            sprProjectDetails_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes every derived figure in column 4 on each edit. Order matters: rows 1 and 9 must
    ''' be set before row 10, row 12 before row 16, and rows 10 and 16 before row 18. Row 1 is rows
    ''' 2+3, row 9 is rows 5–8, row 10 is 1+9, row 12 is 13+14, row 16 is 12+15, and row 18 is
    ''' 10+16.
    ''' </summary>
    Private Sub sprVC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprVC.Change
        sprVC_Sheet1.Cells(1, 4).Value = Val(sprVC_Sheet1.Cells(2, 4).Value) _
                                   + Val(sprVC_Sheet1.Cells(3, 4).Value)

        sprVC_Sheet1.Cells(9, 4).Value = Val(sprVC_Sheet1.Cells(5, 4).Value) _
                                       + Val(sprVC_Sheet1.Cells(6, 4).Value) _
                                       + Val(sprVC_Sheet1.Cells(7, 4).Value) _
                                       + Val(sprVC_Sheet1.Cells(8, 4).Value)

        sprVC_Sheet1.Cells(10, 4).Value = Val(sprVC_Sheet1.Cells(1, 4).Value) _
                                        + Val(sprVC_Sheet1.Cells(9, 4).Value)

        sprVC_Sheet1.Cells(12, 4).Value = Val(sprVC_Sheet1.Cells(13, 4).Value) _
                                        + Val(sprVC_Sheet1.Cells(14, 4).Value)

        sprVC_Sheet1.Cells(16, 4).Value = Val(sprVC_Sheet1.Cells(12, 4).Value) _
                                        + Val(sprVC_Sheet1.Cells(15, 4).Value)

        sprVC_Sheet1.Cells(18, 4).Value = Val(sprVC_Sheet1.Cells(10, 4).Value) _
                                        + Val(sprVC_Sheet1.Cells(16, 4).Value)

        ' Row 21 is 5% of rows 18+20, rounded, with a floor of 100000. Rows 18=1000000 and
        ' 20=500000 give 75000, which is raised to 100000; a sum of 3000000 gives 150000. With row
        ' 20 at zero or blank, row 21 is 0.
        If Val(sprVC_Sheet1.Cells(20, 4).Value) > 0 Then
            Dim num As Double
            num = Math.Round(Val(sprVC_Sheet1.Cells(18, 4).Value + Val(sprVC_Sheet1.Cells(20, 4).Value)) * 0.05)
            sprVC_Sheet1.Cells(21, 4).Value = If(num < 100000, 100000, num)
        Else
            sprVC_Sheet1.Cells(21, 4).Value = 0
        End If
        ' Row 22 is whatever row 20 exceeds row 21 by, never negative. Row 20=500000 and row
        ' 21=100000 give 400000; if row 21 is larger, row 22 is 0.
        If Val(sprVC_Sheet1.Cells(20, 4).Value) - Val(sprVC_Sheet1.Cells(21, 4).Value) > 0 Then
            sprVC_Sheet1.Cells(22, 4).Value = Val(sprVC_Sheet1.Cells(20, 4).Value) - Val(sprVC_Sheet1.Cells(21, 4).Value)
        Else
            sprVC_Sheet1.Cells(22, 4).Value = 0
        End If
        ' An edit in row 20 writes row 21 again. If the rounded 5% exceeds 100000, the unrounded
        ' 5% is stored, otherwise 100000. Row 22 was already computed above from the earlier row
        ' 21 value.
        If e.Row = 20 Then
            If Val(sprVC_Sheet1.Cells(20, 4).Value) > 0 Then
                If Math.Round(Val(sprVC_Sheet1.Cells(18, 4).Value + Val(sprVC_Sheet1.Cells(20, 4).Value)) * 5 / 100) > 100000 Then
                    sprVC_Sheet1.Cells(21, 4).Value = (Val(sprVC_Sheet1.Cells(18, 4).Value) + Val(sprVC_Sheet1.Cells(20, 4).Value)) * 5 / 100
                Else
                    sprVC_Sheet1.Cells(21, 4).Value = 100000
                End If
            Else
                sprVC_Sheet1.Cells(21, 4).Value = 0
            End If

        End If
        ' Decides which boxes receive the schedule results. Return type 139-4A, or an exemption
        ' section containing "v", fills the voluntary contribution (row 18 less rows 1 and 12) and
        ' the section 11 exemption (row 22). Failing those, a Yes on the 22 provision flag fills
        ' the Part B 34(ii) box. In any other case all three boxes are cleared.
        If cboReturnFurnished.Text = "139-4A" Or cboSecExemptionClaimed.Text.Contains("v") = True Then
            txtVolContribution.Text = Val(sprVC_Sheet1.Cells(18, 4).Value) - Val(sprVC_Sheet1.Cells(1, 4).Value) - Val(sprVC_Sheet1.Cells(12, 4).Value)
            txtIncomeExemptionUs11.Text = Val(sprVC_Sheet1.Cells(22, 4).Value)
        ElseIf cbo22provisionFlag.Text = "Yes" Then
            txtPartB34ii.Text = Val(sprVC_Sheet1.Cells(22, 4).Value)
        Else
            txtVolContribution.Text = ""
            txtIncomeExemptionUs11.Text = ""
            txtPartB34ii.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns True once any non-empty registration row has column 0 other than "10(23AAA)" or
    ''' "13B". It stays False when the grid has no non-empty rows or every row holds one of those
    ''' two codes.
    ''' </summary>
    Private Function ScheduleVCExemption() As Boolean
        ScheduleVCExemption = False
        For i As Short = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1 Step 1
            If sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "10(23AAA)" Or sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "13B" Then

            Else
                ScheduleVCExemption = True
            End If
        Next
    End Function
    Private Sub sprPartD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPartD.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartD
    End Sub
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Shared by all six amount boxes, so the grand total is rebuilt whichever one changes. That
    ''' includes txtAmtAccumulatedAmtTotal when it is set by the 15% rule above. Non-numeric boxes
    ''' count as 0.
    ''' </summary>
    Private Sub txtAmtApplied_TextChanged(sender As Object, e As EventArgs) Handles txtAmtApplied.TextChanged, txtRepaymentOfLoan.TextChanged, txtAmtAppliedSpecifiedMode.TextChanged, txtAmtAccumulatedAmtTotal.TextChanged, txtAmtAccumulated112.TextChanged, txtAmtDeemedToBeApplied.TextChanged
        txtTotal.Text = Val(txtAmtApplied.Text) + Val(txtRepaymentOfLoan.Text) + Val(txtAmtAppliedSpecifiedMode.Text) + Val(txtAmtDeemedToBeApplied.Text) + Val(txtAmtAccumulatedAmtTotal.Text) + Val(txtAmtAccumulated112.Text)
    End Sub
    ''' <summary>
    ''' Result is True only when at least one registration row reads exactly "12A/12AA/12AB" and the
    ''' form-wide condition holds: return type 139-4A or an exemption section starting with "23C".
    ''' Because that condition does not depend on the row, a matching row is necessary but not
    ''' sufficient.
    ''' </summary>
    Private Function CorpusFundExempt() As Boolean
        CorpusFundExempt = False
        For i As Short = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1 Step 1
            If sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = "12A/12AA/12AB" And (cboReturnFurnished.Text = "139-4A" Or cboSecExemptionClaimed.Text.StartsWith("23C")) Then
                CorpusFundExempt = True
            End If

        Next
    End Function

    Private Sub sprAccumulated_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAccumulated.ComboCloseUp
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

    ''' <summary>
    ''' After tabbing away, the grid's Change handler is called directly with Nothing for both
    ''' arguments, so on this path that handler must not rely on sender or e.
    ''' </summary>
    Private Sub sprSchJB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchJB.ComboCloseUp
        SendKeys.Send("{Tab}")
        sprSchJB_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only a change in column 1 (the category) acts here. The sub-category in column 2 is cleared,
    ''' and that cell is given a fresh editable combo listing entries of the form "label-code" for
    ''' the chosen category. Each row gets its own cell type, so rows with different categories keep
    ''' different lists.
    ''' </summary>
    Private Sub sprProjectDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProjectDetails.ComboCloseUp
        Dim myArray() As String
        If e.Column = 1 Then
            sprProjectDetails_Sheet1.Cells(e.Row, 2).Text = ""
            Dim ComboBoxCT As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            ComboBoxCT.ListWidth = 0
            ComboBoxCT.MaxDrop = 15
            ComboBoxCT.Editable = True
            ' A category text matching none of these cases leaves myArray unassigned, so the new
            ' combo receives Nothing as its item list.
            Select Case sprProjectDetails_Sheet1.Cells(e.Row, 1).Text
                Case "CHARITABLERELIGIOUS"
                    myArray = New String(7) {"Relief of the poor-iA", "Education-iB", "Medical Relief-iC", "Preservation of environment including watersheds, forests and  wildlife-iD", "Preservation of monuments or places or objects of artistic or historic interest-iE", "Object of general public utility-iF", "YOGA-Yoga", "Religious-RELIGIOUS"}
                Case "RESEARCH"
                    myArray = New String(3) {"Scientific Research-iiiA", "Social Research-iiiB", "Statistical research-iiiC", "Any other research-iiiD"}
                Case "NEWSAGENCY"
                    myArray = New String(0) {"News Agency-NEWSAGENCY"}
                Case "PROFESSIONALBODIES"
                    myArray = New String(9) {"Law-vA", "Medicine-vB", "Accountancy-vC", "Engineering-vD", "Architecture-vE", "Company secretaries-vF", "Chemistry-vG", "Materials management-vH", "Town planning-vI", "Any other profession-vJ"}
                Case "TRADEUNION"
                    myArray = New String(0) {"Trade union-TRADEUNION"}
                Case "POLITICAL"
                    myArray = New String(0) {"Political party-POLITICAL_PARTY"}
                Case "ELECTORALTRUST"
                    myArray = New String(0) {"Electoral trust-ELECTORALTRUST"}
                Case "OTHERS"
                    myArray = New String(2) {"Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA", "Infrastructure Debt fund u/s 1047-ixB", "Any other-OTH"}

            End Select
            ComboBoxCT.Items = myArray
            sprProjectDetails_Sheet1.Cells(e.Row, 2).CellType = ComboBoxCT
        End If
    End Sub
    ''' <summary>
    ''' On Error Resume Next makes any failing statement fall through to the next one. A node with
    ''' too few children or an unexpected value leaves those cells untouched, and the import does
    ''' not stop.
    ''' </summary>
    Private Sub ImportXML()
        On Error Resume Next
        Dim openFileDialog1 As New OpenFileDialog()
        Dim filename As String
        Dim xDoc As New System.Xml.XmlDocument
        Dim xRoot As System.Xml.XmlNode
        Dim xNodes As Xml.XmlNodeList
        openFileDialog1.Filter = "XML File (*.xml)|*.XML"
        openFileDialog1.FilterIndex = 0
        Dim TDSIndex As Integer = 0
        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        filename = openFileDialog1.FileName()
        If filename.ToString = "" Then
            MsgBox("Please check whether you have given correct xml file folder path", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' With XmlResolver set to Nothing, the document loads without resolving any external
        ' resources it references.
        xDoc.XmlResolver = Nothing
        xDoc.Load(filename)
        ' Matches elements by their qualified tag name, including the ITRForm prefix, anywhere in
        ' the document.
        xNodes = xDoc.GetElementsByTagName("ITRForm:ProjectOrInstDtls")
        For Each xRoot In xNodes
            Dim ChildNodeCount1 As Integer = xRoot.ChildNodes.Count
            ' The grid grows whenever the row about to be filled is its last, keeping one blank
            ' row below the imported data. With RowCount 1, index 0 triggers growth to 2 rows.
            If Not TDSIndex < sprProjectDetails_Sheet1.RowCount - 1 Then
                sprProjectDetails_Sheet1.RowCount += 1
            End If
            ' Nodes with exactly five children have no sub-category, so grid column 2 is skipped
            ' and children 2–4 go to columns 3–5. Every other child count is read as the six-child
            ' layout, where child 2 goes through GetProjectCode into column 2.
            If ChildNodeCount1 = 5 Then
                If Not xRoot.ChildNodes(0).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 0).Text = xRoot.ChildNodes(0).InnerText
                End If
                If Not xRoot.ChildNodes(1).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 1).Text = xRoot.ChildNodes(1).InnerText
                End If
                If Not xRoot.ChildNodes(2).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 3).Text = xRoot.ChildNodes(2).InnerText
                End If
                If Not xRoot.ChildNodes(3).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 4).Text = xRoot.ChildNodes(3).InnerText
                End If
                If Not xRoot.ChildNodes(4).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 5).Text = GetProjectSectionName(xRoot.ChildNodes(4).InnerText)
                End If
            Else
                If Not xRoot.ChildNodes(0).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 0).Text = xRoot.ChildNodes(0).InnerText
                End If
                If Not xRoot.ChildNodes(1).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 1).Text = xRoot.ChildNodes(1).InnerText
                End If
                If Not xRoot.ChildNodes(2).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 2).Text = GetProjectCode(xRoot.ChildNodes(2).InnerText)
                End If
                If Not xRoot.ChildNodes(3).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 3).Text = xRoot.ChildNodes(3).InnerText
                End If
                If Not xRoot.ChildNodes(4).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 4).Text = xRoot.ChildNodes(4).InnerText
                End If
                If Not xRoot.ChildNodes(5).InnerText Is Nothing Then
                    sprProjectDetails_Sheet1.Cells(TDSIndex, 5).Text = GetProjectSectionName(xRoot.ChildNodes(5).InnerText)
                End If

            End If
            TDSIndex = TDSIndex + 1
        Next
    End Sub
    ''' <summary>
    ''' Maps a Roman-numeral code from the imported XML to the section label shown in the grid; "V",
    ''' for example, becomes "Section 10(23C)(iiiad)". The match is exact and case-sensitive. Any
    ''' other code leaves the function's default String value, Nothing, as the result.
    ''' </summary>
    Private Function GetProjectSectionName(strCode As String) As String
        If strCode = "I" Then
            GetProjectSectionName = "Section 10(21) read with section 35"
        ElseIf strCode = "II" Then
            GetProjectSectionName = "Section 10(22B)"
        ElseIf strCode = "III" Then
            GetProjectSectionName = "Section 10(23A)"
        ElseIf strCode = "IV" Then
            GetProjectSectionName = "Section 10(23B)"
        ElseIf strCode = "V" Then
            GetProjectSectionName = "Section 10(23C)(iiiad)"
        ElseIf strCode = "VI" Then
            GetProjectSectionName = "Section 10(23C)(iiiae)"
        ElseIf strCode = "VII" Then
            GetProjectSectionName = "Section 10(23C)(iv)"
        ElseIf strCode = "VIII" Then
            GetProjectSectionName = "Section 10(23C)(v)"
        ElseIf strCode = "IX" Then
            GetProjectSectionName = "Section 10(23C)(vi)"
        ElseIf strCode = "X" Then
            GetProjectSectionName = "Section 10(23C)(via)"
        ElseIf strCode = "XI" Then
            GetProjectSectionName = "Section(10(23D))"
        ElseIf strCode = "XII" Then
            GetProjectSectionName = "Section 10(23DA)"
        ElseIf strCode = "XIII" Then
            GetProjectSectionName = "Section 10(23FB)"
        ElseIf strCode = "XIV" Then
            GetProjectSectionName = "Section 10(24)"
        ElseIf strCode = "XV" Then
            GetProjectSectionName = "Section 10(46)"
        ElseIf strCode = "XVI" Then
            GetProjectSectionName = "Section 10(47)"
        ElseIf strCode = "XVII" Then
            GetProjectSectionName = "Section 11"
        ElseIf strCode = "XVIII" Then
            GetProjectSectionName = "Section 13A"
        ElseIf strCode = "XIX" Then
            GetProjectSectionName = "Section 13B"
        End If
    End Function
End Class
