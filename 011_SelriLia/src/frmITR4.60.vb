' Part of the frmITR4 form that fills spreadsheet grids from an XML return, controls which
' capital-gains rows can be edited, paints the tab headers and keeps the other-sources and
' race-horse totals up to date. The two import routines find one schedule element and copy its
' leaf values into fixed cells, and they rely on the caller to pass a matching prefix and
' namespace manager. The TextChanged handlers form a chain: writing a computed total into a text
' box raises that box's own handler, so a single edit flows through the special-rate, balance,
' net-income and set-off cells. The set-off grid's Change handler then copies its last column into
' the brought-forward losses grid and refreshes the current-year loss total.
Imports System.Xml
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml.Schema


Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The XPath is "//" plus strVar plus RootNodeName, resolved through nsmgr, so strVar must be a
    ''' prefix that nsmgr knows. The same prefix is stripped from each child name before matching;
    ''' for example, with strVar "p:", the element "p:PANOfSpouse" is compared as "PANOfSpouse".
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing statement is skipped and execution continues, so a bad node or cell only
        ' leaves that one cell unchanged, and no exception reaches the caller.
        On Error Resume Next
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode
        ' When the schedule element is absent, the grid and cboYesNo are left exactly as they
        ' were.
        If ParentNode Is Nothing Then Exit Sub
        If ParentNode.HasChildNodes = True Then
            ' The combo is set to "Yes" only when the element has content. An empty element leaves
            ' it unchanged. A text-only element also counts as having content, because its text is
            ' a child node.
            cboYesNo.Text = "Yes"
            For i As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(i)
                If Not (ChildNode Is Nothing) Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. A name that matches no Case falls through and is ignored.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = ChildNode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = ChildNode.InnerText
                        ' Each income head maps to a fixed row: house property 3, business 4,
                        ' capital gains 5, other sources 6, total 7. Within a row, the four
                        ' amounts go to columns 2 to 5. Rows 0 and 1 hold the spouse name and PAN
                        ' in column 2, and row 2 is never written.
                        Case "HPHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' The same four sub-element names repeat under every
                                            ' head, so only the parent Case decides the row. Only
                                            ' the column changes between these branches.
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = ChildNode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = ChildNode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = ChildNode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "BusHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = ChildNode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = ChildNode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = ChildNode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "CapGainHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = ChildNode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = ChildNode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = ChildNode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "OtherSourcesHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = ChildNode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = ChildNode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = ChildNode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The total row is copied as it appears in the XML and is not recomputed
                        ' from rows 3 to 6. If the file's figures disagree with each other, the
                        ' grid shows the disagreement.
                        Case "TotalHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = ChildNode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = ChildNode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = ChildNode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the same lookup and prefix-stripping pattern as the Schedule 5A import, but writes only
    ''' to column 5 of the assets grid. Land and building go to rows 2 and 3, the movable-asset
    ''' items go to rows 6 to 14, and the liability goes to row 15. Rows 4 and 5 are not touched.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Errors are swallowed line by line, so one unreadable value does not stop the remaining
        ' cells from loading.
        On Error Resume Next
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode
        If ParentNode Is Nothing Then Exit Sub
        If ParentNode.HasChildNodes = True Then
            For i As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(i)
                If Not (ChildNode Is Nothing) Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' InnerText joins the text of all descendants. These direct assignments
                        ' therefore give a single number only when the element is a leaf.
                        Case "ImmovableAssetLand"
                            sprSchAL_Sheet1.Cells(2, 5).Text = ChildNode.InnerText
                        Case "ImmovableAssetBuilding"
                            sprSchAL_Sheet1.Cells(3, 5).Text = ChildNode.InnerText
                        Case "MovableAsset"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not (ChildNode1 Is Nothing) Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "DepositsInBank"
                                                sprSchAL_Sheet1.Cells(6, 5).Text = ChildNode1.InnerText
                                            Case "SharesAndSecurities"
                                                sprSchAL_Sheet1.Cells(7, 5).Text = ChildNode1.InnerText
                                            Case "InsurancePolicies"
                                                sprSchAL_Sheet1.Cells(8, 5).Text = ChildNode1.InnerText
                                            Case "LoansAndAdvancesGiven"
                                                sprSchAL_Sheet1.Cells(9, 5).Text = ChildNode1.InnerText
                                            Case "CashInHand"
                                                sprSchAL_Sheet1.Cells(10, 5).Text = ChildNode1.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAL_Sheet1.Cells(11, 5).Text = ChildNode1.InnerText
                                            Case "ArchCollDrawPaintSulpArt"
                                                sprSchAL_Sheet1.Cells(12, 5).Text = ChildNode1.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAL_Sheet1.Cells(13, 5).Text = ChildNode1.InnerText
                                            ' The movable and immovable total is taken from the
                                            ' file as is, not summed from rows 2 to 13.
                                            Case "TotalImmovablMovablAssets"
                                                sprSchAL_Sheet1.Cells(14, 5).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This element is matched at the parent level, beside MovableAsset rather
                        ' than inside it, so it is read even when MovableAsset is missing.
                        Case "LiabilityInRelatAssets"
                            sprSchAL_Sheet1.Cells(15, 5).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Row locking runs only when the tab strip is clicked while tab 13 or 14 is selected. If the
    ''' residential status changes while one of those tabs is already open, the lock state does not
    ''' update until that tab is clicked again.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' This is an exact, case-sensitive text comparison. Any other status, including an empty
        ' combo, takes the unlocking branch.
        If cboResStatus.Text = "Non-Resident" Then
            ' The same row lists appear in both branches, so switching between Non-Resident and
            ' any other status fully restores the earlier editability of these rows.
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(45).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(54).Locked = True
                sprLTCG_Sheet1.Rows(56).Locked = True
                sprLTCG_Sheet1.Rows(57).Locked = True
                sprLTCG_Sheet1.Rows(58).Locked = True
                sprLTCG_Sheet1.Rows(59).Locked = True
                sprLTCG_Sheet1.Rows(60).Locked = True
                sprLTCG_Sheet1.Rows(61).Locked = True
                sprLTCG_Sheet1.Rows(76).Locked = True
            End If
        Else
            ' This branch mirrors the locking branch row for row. If a row is added to one list,
            ' it must be added to the other, or it will stay locked after the status changes.
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(45).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(54).Locked = False
                sprLTCG_Sheet1.Rows(56).Locked = False
                sprLTCG_Sheet1.Rows(57).Locked = False
                sprLTCG_Sheet1.Rows(58).Locked = False
                sprLTCG_Sheet1.Rows(59).Locked = False
                sprLTCG_Sheet1.Rows(60).Locked = False
                sprLTCG_Sheet1.Rows(61).Locked = False
                sprLTCG_Sheet1.Rows(76).Locked = False
            End If
        End If
        ' Tab 27 starts validation whatever the residential status, and it does so on every click
        ' while that tab is selected.
        If TabControl1.SelectedIndex = 27 Then
            CheckXMLFileForValidation(0)
        End If
    End Sub
    ''' <summary>
    ''' This event is raised only when the control's DrawMode is OwnerDraw. Each tab is painted
    ''' separately, using e.Index to choose its page.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As System.Object, ByVal e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tbc As TabControl = DirectCast(sender, TabControl)
        Dim grfx As Graphics = e.Graphics
        Dim tabname As String = tbc.TabPages(e.Index).Text
        Dim tabSize As SizeF = grfx.MeasureString(tabname, tbc.Font)
        Dim textLeft As Integer = e.Bounds.Left + 6
        ' The text is centred vertically by hand for unselected tabs. For example, a tab with top
        ' 0 and height 20, holding text 13 high, gives CInt(3.5), which is 4.
        Dim textTop As Integer = CInt(e.Bounds.Top + ((e.Bounds.Height - tabSize.Height) / 2.0F))
        ' The selected tab is drawn bold and navy, and StringFormat centres it vertically within
        ' the whole bounds. Other tabs use plain black text placed 6 pixels in from the left.
        If tbc.SelectedIndex = e.Index Then
            Dim sf As StringFormat = New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim tabFont As Font = New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, tabFont, Brushes.Navy, CType(e.Bounds, RectangleF), New StringFormat(sf))
        Else
            grfx.DrawString(tabname, Me.Font, Brushes.Black, textLeft, textTop)
        End If
    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part, so blank or non-numeric boxes count as 0 and
    ''' "12abc" counts as 12. For example, 1000 + 500 + 0 + 250 gives 1750. Writing that total
    ''' raises txtTotalOtherSourcesIncome_TextChanged, which carries the change on down the chain.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' The balance is the total minus the special-rate income, and the net figure is that balance
    ''' minus the section 57 total. For example, a total of 1750 with 250 at special rate gives a
    ''' balance of 1500, and deducting 300 leaves 1200.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncChrgAtSpecialRate.TextChanged, txtTotalOtherSourcesIncome.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        ' The net figure is computed here directly from the freshly written balance, so it does
        ' not depend on any handler for txtBalanceOtherSources.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub
    ''' <summary>
    ''' Writing this sum changes txtIncChrgAtSpecialRate, which triggers the balance recalculation
    ''' above.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOthIncomeUndXIIA.TextChanged, txtWinningFromLotteries.TextChanged, txtDTAA.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub
    ''' <summary>
    ''' Writing this total triggers txtTotalSec57_TextChanged, which applies the new deduction to
    ''' the net figure.
    ''' </summary>
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDepreciationSec57.TextChanged, txtExpensesSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub
    ''' <summary>
    ''' This uses the same formula as the balance handler, so the net figure stays current whether
    ''' the income side or the deduction side changed.
    ''' </summary>
    Private Sub txtTotalSec57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub
    ''' <summary>
    ''' The net figure is split by sign. A non-negative amount becomes other income and fills
    ''' set-off cell (11,1). A negative amount becomes a loss entered as its magnitude in cell
    ''' (0,4). For example, -400 puts 400 in (0,4) and 0 in (11,1).
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) >= 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = 0
        End If
        ' Negative net income is treated as 0 here, so the combined figure is the special-rate
        ' income plus the non-negative part. For example, 250 at special rate with -400 net gives
        ' 250.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub
    ''' <summary>
    ''' The race-horse income box is floored at 0, but the combined other-source income adds the
    ''' unfloored balance, so a negative race-horse balance lowers that combined total.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChansged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged, txtOtherIncomeOthSource.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        End If
        ' Only a positive race-horse balance is carried into row 12 of the current-year sheet and
        ' row 11 of the brought-forward sheet. Zero or a loss writes 0 to both.
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = 0
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = 0
        End If
    End Sub
    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged, txtReceiptRaceHorse.TextChanged
        ' Receipts minus section 57 deductions. Writing the result triggers the race-horse handler
        ' above.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub
    ''' <summary>
    ''' Runs on the grid's Change event, not on the programmatic writes made by the text-box
    ''' handlers.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' The copy is offset by one row: each non-empty row after the first sends its last-column
        ' value to row i-1 of the brought-forward sheet. For example, with 14 non-empty rows, i
        ' runs from 0 to 12 and copies rows 1 to 13. This loop also writes cell (11,1), which the
        ' race-horse handler sets, so the value that remains is whichever routine ran last.
        For i As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = sprCurrYearSetoff_Sheet1.Cells(i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' The loss total is refreshed only when row 13's columns 2 to 4 add up to more than 0. For
        ' example, 1000 + 0 + 500 gives 1500. A zero or negative sum leaves the previous text in
        ' place.
        If Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value)
        End If
    End Sub

End Class
