' Fills two schedule grids from an XML return document, locks or unlocks rows on two capital-gain
' sheets according to the residency combo, draws the tab headers, and recomputes the other-sources
' and race-horse figures as text boxes change. The two import routines take a document, an element
' prefix and a namespace manager. Each finds one root element and copies the values of recognised
' child elements into fixed sheet cells. The arithmetic handlers form a chain: each one writes a
' text box whose own TextChanged handler computes the next figure, and the chain ends in cells of
' the current-year set-off sheet. The set-off sheet's Change handler copies that sheet's last
' column onto the brought-forward losses sheet.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the spouse schedule into sprITR2Sch5A_Sheet1. Name and PAN go to column 2 of rows 0
    ''' and 1. The five income heads go to rows 3 to 7, with their four amounts in columns 2 to 5.
    ''' Any element whose name is not listed is ignored, and cells with no matching element keep
    ''' their earlier text.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' If any statement raises a runtime error, execution moves on to the next statement, so a
        ' failing cell write skips only that one value.
        On Error Resume Next
        Dim ParentNode, MainNode As Xml.XmlNode
        ' The XPath uses "//", so it takes the first element with this prefixed name anywhere in
        ' the document, whatever its depth.
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ParentNode Is Nothing Then Exit Sub
        ' The combo is set to "Yes" only when the root element has children. An empty root element
        ' leaves the combo and the grid untouched.
        If ParentNode.HasChildNodes = True Then
            cboSch5A.Text = "Yes"
            For j = 0 To ParentNode.ChildNodes.Count - 1
                MainNode = ParentNode.ChildNodes(j)
                If MainNode Is Nothing Then Continue For
                ' Every occurrence of strVar is removed from the element name before matching, so
                ' the cases compare against the bare local name.
                Select Case MainNode.Name.Replace(strVar, "")
                    Case "NameOfSpouse"
                        sprITR2Sch5A_Sheet1.Cells(0, 2).Text = MainNode.InnerText
                    Case "PANOfSpouse"
                        sprITR2Sch5A_Sheet1.Cells(1, 2).Text = MainNode.InnerText
                    ' Each income-head block is handled the same way, and only the target row
                    ' changes. For example, AmtTDSDeducted under BusHeadIncome lands in row 4,
                    ' column 4.
                    Case "HPHeadIncome"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "IncRecvdUndHead"
                                        sprITR2Sch5A_Sheet1.Cells(3, 2).Text = SchVar.InnerText
                                    Case "AmtApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(3, 3).Text = SchVar.InnerText
                                    Case "AmtTDSDeducted"
                                        sprITR2Sch5A_Sheet1.Cells(3, 4).Text = SchVar.InnerText
                                    Case "TDSApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(3, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                    Case "BusHeadIncome"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "IncRecvdUndHead"
                                        sprITR2Sch5A_Sheet1.Cells(4, 2).Text = SchVar.InnerText
                                    Case "AmtApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(4, 3).Text = SchVar.InnerText
                                    Case "AmtTDSDeducted"
                                        sprITR2Sch5A_Sheet1.Cells(4, 4).Text = SchVar.InnerText
                                    Case "TDSApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(4, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                    Case "CapGainHeadIncome"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "IncRecvdUndHead"
                                        sprITR2Sch5A_Sheet1.Cells(5, 2).Text = SchVar.InnerText
                                    Case "AmtApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(5, 3).Text = SchVar.InnerText
                                    Case "AmtTDSDeducted"
                                        sprITR2Sch5A_Sheet1.Cells(5, 4).Text = SchVar.InnerText
                                    Case "TDSApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(5, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                    Case "OtherSourcesHeadIncome"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "IncRecvdUndHead"
                                        sprITR2Sch5A_Sheet1.Cells(6, 2).Text = SchVar.InnerText
                                    Case "AmtApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(6, 3).Text = SchVar.InnerText
                                    Case "AmtTDSDeducted"
                                        sprITR2Sch5A_Sheet1.Cells(6, 4).Text = SchVar.InnerText
                                    Case "TDSApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(6, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                    Case "TotalHeadIncome"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "IncRecvdUndHead"
                                        sprITR2Sch5A_Sheet1.Cells(7, 2).Text = SchVar.InnerText
                                    Case "AmtApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(7, 3).Text = SchVar.InnerText
                                    Case "AmtTDSDeducted"
                                        sprITR2Sch5A_Sheet1.Cells(7, 4).Text = SchVar.InnerText
                                    Case "TDSApprndOfSpouse"
                                        sprITR2Sch5A_Sheet1.Cells(7, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads the assets-and-liabilities schedule into column 5 of sprSchAL_Sheet1. Land and
    ''' building go to rows 2 and 3. The nine movable-asset children fill rows 6 to 14. The
    ''' liability value goes to row 15. Unlike the spouse import, this routine sets no combo.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ParentNode, MainNode As Xml.XmlNode
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ParentNode Is Nothing Then Exit Sub
        If ParentNode.HasChildNodes = True Then
            For j = 0 To ParentNode.ChildNodes.Count - 1
                MainNode = ParentNode.ChildNodes(j)
                If MainNode Is Nothing Then Continue For
                Select Case MainNode.Name.Replace(strVar, "")
                    Case "ImmovableAssetLand"
                        ' InnerText is the concatenated text of the element and all its
                        ' descendants. For a leaf element, that is just its value.
                        sprSchAL_Sheet1.Cells(2, 5).Text = MainNode.InnerText
                    Case "ImmovableAssetBuilding"
                        sprSchAL_Sheet1.Cells(3, 5).Text = MainNode.InnerText
                    Case "MovableAsset"
                        If MainNode.HasChildNodes = True Then
                            For m = 0 To MainNode.ChildNodes.Count - 1
                                Dim SchVar As Xml.XmlNode
                                SchVar = MainNode.ChildNodes(m)
                                If SchVar Is Nothing Then Continue For
                                Select Case SchVar.Name.Replace(strVar, "")
                                    Case "DepositsInBank"
                                        sprSchAL_Sheet1.Cells(6, 5).Text = SchVar.InnerText
                                    Case "SharesAndSecurities"
                                        sprSchAL_Sheet1.Cells(7, 5).Text = SchVar.InnerText
                                    Case "InsurancePolicies"
                                        sprSchAL_Sheet1.Cells(8, 5).Text = SchVar.InnerText
                                    Case "LoansAndAdvancesGiven"
                                        sprSchAL_Sheet1.Cells(9, 5).Text = SchVar.InnerText
                                    Case "CashInHand"
                                        sprSchAL_Sheet1.Cells(10, 5).Text = SchVar.InnerText
                                    Case "JewelleryBullionEtc"
                                        sprSchAL_Sheet1.Cells(11, 5).Text = SchVar.InnerText
                                    Case "ArchCollDrawPaintSulpArt"
                                        sprSchAL_Sheet1.Cells(12, 5).Text = SchVar.InnerText
                                    Case "VehiclYachtsBoatsAircrafts"
                                        sprSchAL_Sheet1.Cells(13, 5).Text = SchVar.InnerText
                                    ' The total of immovable and movable assets is stored inside
                                    ' the movable-asset block. It is read from the file as given,
                                    ' not summed from the rows above.
                                    Case "TotalImmovablMovablAssets"
                                        sprSchAL_Sheet1.Cells(14, 5).Text = SchVar.InnerText
                                End Select
                            Next
                        End If
                    Case "LiabilityInRelatAssets"
                        sprSchAL_Sheet1.Cells(15, 5).Text = MainNode.InnerText
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Row locks on the capital-gain sheets are applied only when this handler runs with the tab at
    ''' index 13 or 14 selected. Changing cboResStatus while that tab is already showing does not
    ''' update them until the tab is clicked again.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' This is an exact, case-sensitive text match. Any other residency text takes the
        ' unlocking branch.
        If cboResStatus.Text = "Non-Resident" Then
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
        ' Selecting the tab at index 27 starts CheckXMLFileForValidation with argument 0, whatever
        ' the residency status.
        If TabControl1.SelectedIndex = 27 Then
            CheckXMLFileForValidation(0)
        End If
    End Sub
    ''' <summary>
    ''' Owner-draws each tab header. The selected tab gets bold navy text, placed near-left and
    ''' vertically centred in its bounds. The other tabs get plain black text, drawn 6 pixels in
    ''' from the left.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabCtl = CType(sender, TabControl)
        Dim g = e.Graphics
        Dim strTabName As String
        Dim X As Integer
        Dim Y As Integer
        strTabName = tabCtl.TabPages(e.Index).Text
        Dim fSize As SizeF = g.MeasureString(strTabName, tabCtl.Font)
        X = e.Bounds.Left + 6
        ' The division yields a Double that is rounded when stored in an Integer. For example, a
        ' top of 2, a height of 20 and a text height of 13 give 2 + 3.5 = 5.5, which is stored as
        ' 6.
        Y = e.Bounds.Top + (e.Bounds.Height - fSize.Height) / 2

        If tabCtl.SelectedIndex = e.Index Then
            Dim stringFlags As New StringFormat()
            stringFlags.Alignment = StringAlignment.Near
            stringFlags.LineAlignment = StringAlignment.Center
            Dim tabFont2 As New Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold)
            ' A new StringFormat is built from stringFlags, so the drawing call gets its own copy
            ' of the alignment settings.
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, tabFont2, System.Drawing.Brushes.Navy, e.Bounds, New StringFormat(stringFlags))
        Else
            g.DrawString(strTabName, Me.Font, Brushes.Black, X, Y)

        End If
    End Sub


    ''' <summary>
    ''' Any one of the four income boxes changing recomputes their sum. Val turns empty or
    ''' non-numeric text into 0 and reads only a leading number, so "12abc" counts as 12.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        ' Writing the total raises txtTotalOtherSourcesIncome_TextChanged, which carries the
        ' change further down the chain.
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' This handler runs when either the gross total or the special-rate amount changes. It mirrors
    ''' the special-rate amount, takes the balance, and then takes income net of section 57. For
    ''' example, a total of 1500 with 200 at the special rate gives a balance of 1300; with 100 of
    ''' deductions, the net income is 1200.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        ' The net figure is computed here as well as in txtTotalSec57_TextChanged, so it stays
        ' current whichever input changed last.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOthIncomeUndXIIA.TextChanged, txtDTAA.TextChanged
        ' Writing this sum raises txtTotalOtherSourcesIncome_TextChanged, which lowers the balance
        ' by the new special-rate amount.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    Private Sub txtTotalSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Splits the net other-sources figure into a positive income and a loss. With 1200,
    ''' txtOtherIncome and set-off cell (11,1) get 1200, and the loss cell (0,4) gets 0. With -200,
    ''' txtOtherIncome and cell (11,1) get 0, and cell (0,4) gets 200 as a positive loss amount.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) >= 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = 0
        End If
        ' Only a non-negative net figure is added to the special-rate amount. For example, 200 at
        ' the special rate with a net of -200 gives 200, while the same 200 with a net of 1200
        ' gives 1400.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub

    ''' <summary>
    ''' This handler runs when either the other-sources total or the race-horse balance changes. It
    ''' repeats the loss-cell update from the previous handler, so cell (0,4) stays right when only
    ''' the race-horse figure moved.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChansged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        ' The displayed race-horse income never goes below zero. For example, a balance of -300
        ' shows as 0.
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        ' The raw race-horse balance is added as it stands, so a negative balance lowers this sum.
        ' For example, 1400 plus -300 gives 1100.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        End If
        ' A positive race-horse balance is written to row 12 of the current-year sheet and to row
        ' 11 of the brought-forward sheet. A zero or negative balance writes 0 to both.
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Text = 0
            sprSetoffBfLosses_Sheet1.Cells(11, 1).Text = 0
        End If
    End Sub

    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged, txtReceiptRaceHorse.TextChanged
        ' Writing the balance raises the handler above, which spreads the race-horse figure to the
        ' totals and both set-off sheets.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    ''' <summary>
    ''' Copies each row's last-column result on the current-year sheet to column 1 of the
    ''' brought-forward sheet, one row higher. With 14 non-empty rows, irow runs from 0 to 12,
    ''' copying rows 1 to 13 into rows 0 to 12.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        For irow As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(irow, 1).Text = sprCurrYearSetoff_Sheet1.Cells(irow + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' The current-year loss box is written only when the row-13 sum of columns 2 to 4 is above
        ' zero. A zero or negative sum leaves its earlier text in place.
        If Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) > 0 Then txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(13, 4).Value)
    End Sub
End Class
