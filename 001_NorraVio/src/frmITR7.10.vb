' Fills the form's text boxes, combo boxes and spreadsheet grids from an already loaded
' XmlDocument, one schedule section per routine. Each import routine finds its section with an
' XPath search over the whole document. It then walks the section's child elements, strips the
' prefix passed in strVar from each element name, and routes the element's text to a control
' chosen by that name. The two routines share only what the caller passes in: the document, the
' prefix and a namespace manager that must already map that prefix. They don't depend on each
' other, and each returns quietly when its section is absent.
Imports System.Xml

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The import routines below write these controls. Most receive the element's InnerText
    ''' unchanged, so whatever string the XML holds, blanks included, ends up in the box.
    ''' </summary>
    Friend WithEvents txtBalanceOtherSources As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChrgAtSpecialRate As System.Windows.Forms.TextBox
    Friend WithEvents txtOthIncomeUndXIIA As System.Windows.Forms.TextBox
    Friend WithEvents txtWinningFromLotteries As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherGrossIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourcesIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherSourceIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncomeOthSource As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtNoOfBranches As System.Windows.Forms.TextBox
    Friend WithEvents txtOS115BBF As System.Windows.Forms.TextBox
    Friend WithEvents txtOS115BBE As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column 1 of this sheet holds the fixed-code amounts from OthersGrossDtls entries. The import
    ''' fills rows 0 to 7 and 9 to 14 and never writes row 8.
    ''' </summary>
    Friend WithEvents sprOtherGross_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtOS115BBDA As System.Windows.Forms.TextBox
    Friend WithEvents txtOS115BBG As System.Windows.Forms.TextBox
    Friend WithEvents txtOSDed59 As System.Windows.Forms.TextBox
    Friend WithEvents txtOSDed58 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As System.Windows.Forms.TextBox
    Friend WithEvents txtOSDed59RaceHor As System.Windows.Forms.TextBox
    Friend WithEvents txtOSDed58RaceHor As System.Windows.Forms.TextBox

#Region "ITR 7"
    ''' <summary>
    ''' Reads the ScheduleOS section into the form. The IncOthThanOwnRaceHorse subtree feeds single
    ''' text boxes and two grids, and the other top-level children set summary boxes. Elements whose
    ''' stripped names match no case are ignored. A later element with the same name overwrites the
    ''' value an earlier one wrote.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule OS
        Dim i As Integer = 0
        Dim NodeOS As XmlNode
        ' The leading // matches anywhere in the document, and only the first match is used.
        ' strVar is prefix text, so nsmgr has to resolve it or SelectSingleNode throws.
        NodeOS = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If NodeOS Is Nothing Then Exit Sub
        If NodeOS.HasChildNodes = True Then
            Dim nodeOSInchilds, xn11 As XmlNode
            For Each nodeOSInchilds In NodeOS.ChildNodes
                If Not nodeOSInchilds Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one, so each case compares against the bare element name.
                    Select Case nodeOSInchilds.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If nodeOSInchilds.HasChildNodes = True Then
                                For Each xn11 In nodeOSInchilds.ChildNodes
                                    If Not xn11 Is Nothing Then
                                        Select Case xn11.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = xn11.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = xn11.InnerText
                                            Case "IntrstFrmSavingBank"
                                                txtOSbnksaving.Text = xn11.InnerText
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = xn11.InnerText
                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = xn11.InnerText
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = xn11.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = xn11.InnerText
                                            Case "OthersGrossDtls"
                                                ' Each OthersGrossDtls element is read by position:
                                                ' child 0 is the code that picks the row, and child
                                                ' 1 is the amount. Val keeps only the leading
                                                ' numeric part, so "1500.50" gives 1500.5 and text
                                                ' with no leading digits gives 0.
                                                Select Case xn11.ChildNodes(0).InnerText.ToString
                                                    Case "5BB"
                                                        sprOtherGross_Sheet1.Cells(0, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "68"
                                                        sprOtherGross_Sheet1.Cells(1, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "69"
                                                        sprOtherGross_Sheet1.Cells(2, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "69A"
                                                        sprOtherGross_Sheet1.Cells(3, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "69B"
                                                        sprOtherGross_Sheet1.Cells(4, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "69C"
                                                        sprOtherGross_Sheet1.Cells(5, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "69D"
                                                        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "5BBE"
                                                        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "aggrtvaluewithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(9, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "immovpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(10, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "immovpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(11, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "anyotherpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(12, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "anyotherpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(13, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case "Tot562x"
                                                        sprOtherGross_Sheet1.Cells(14, 1).Value = Val(xn11.ChildNodes(1).InnerText)
                                                    Case Else
                                                        ' Keeps room past the write position. With RowCount
                                                        ' 3, i = 0 and 1 write into existing rows. At i = 2
                                                        ' the test 2 < 2 fails, so RowCount grows to 4
                                                        ' before row 2 is written. The Then branch is empty,
                                                        ' so nothing happens while room remains.
                                                        If i < sprOSOther_Sheet1.RowCount - 1 Then
                                                        Else
                                                            sprOSOther_Sheet1.RowCount += 1
                                                        End If
                                                        ' Two layouts are accepted. With two children, child
                                                        ' 0 is the code and child 1 the amount. With three
                                                        ' or more, the amount moves to child 2 and child 1's
                                                        ' text goes unchanged into column 2. In both layouts
                                                        ' the code passes through GetOSText before it is
                                                        ' shown.
                                                        If xn11.ChildNodes.Count < 3 Then
                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(xn11.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(xn11.ChildNodes(1).InnerText)
                                                        Else
                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(xn11.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(xn11.ChildNodes(2).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 2).Text = xn11.ChildNodes(1).InnerText
                                                        End If
                                                        i = i + 1
                                                End Select
                                            ' OthersGross and TotalOSGross are copied as text
                                            ' rather than recomputed from the grid rows above, so
                                            ' the boxes show exactly what the file states.
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = xn11.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = xn11.InnerText
                                            Case "IncChargblSplRateOS"
                                                ' The six children are taken strictly by position,
                                                ' so the file must list them in this order.
                                                ' XmlNodeList returns Nothing for an index past the
                                                ' end, so a list shorter than six stops the import
                                                ' with a null reference error at the first missing
                                                ' entry.
                                                If xn11.HasChildNodes = True Then
                                                    txtWinningFromLotteries.Text = xn11.ChildNodes(0).InnerText
                                                    txtOS115BBDA.Text = xn11.ChildNodes(1).InnerText
                                                    txtOS115BBE.Text = xn11.ChildNodes(2).InnerText
                                                    txtOS115BBF.Text = xn11.ChildNodes(3).InnerText
                                                    txtOS115BBG.Text = xn11.ChildNodes(4).InnerText
                                                    txtOthIncomeUndXIIA.Text = xn11.ChildNodes(5).InnerText
                                                End If
                                            Case "TotalOSGrossChargblSplRate"
                                                txtIncChrgAtSpecialRate.Text = xn11.InnerText
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = xn11.InnerText
                                            Case "Deductions"
                                                ' Also read by position: expenses, depreciation,
                                                ' then the total, each as raw text.
                                                If xn11.HasChildNodes = True Then
                                                    txtExpensesSec57.Text = xn11.ChildNodes(0).InnerText
                                                    txtDepreciationSec57.Text = xn11.ChildNodes(1).InnerText
                                                    txtTotalSec57.Text = xn11.ChildNodes(2).InnerText
                                                End If
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58.Text = xn11.InnerText
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = xn11.InnerText
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = xn11.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The cases from here on handle direct children of ScheduleOS, outside the
                        ' IncOthThanOwnRaceHorse subtree.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = nodeOSInchilds.InnerText
                        ' Reads children 0, 1, 3, 4 and 5 and skips child 2, so all five indices
                        ' must exist or the access throws. Child 5 goes to txtOtherSourceIncome,
                        ' the same box IncChargeableFrmOthSrc writes, so whichever of the two
                        ' comes later in the file decides its content.
                        Case "IncFromOwnHorse"
                            txtReceiptRaceHorse.Text = nodeOSInchilds.ChildNodes(0).InnerText
                            txtDeductionSec57RaceHorse.Text = nodeOSInchilds.ChildNodes(1).InnerText
                            txtOSDed58RaceHor.Text = nodeOSInchilds.ChildNodes(3).InnerText
                            txtOSDed59RaceHor.Text = nodeOSInchilds.ChildNodes(4).InnerText
                            txtOtherSourceIncome.Text = nodeOSInchilds.ChildNodes(5).InnerText
                        Case "IncChargeableFrmOthSrc"
                            txtOtherSourceIncome.Text = nodeOSInchilds.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the ScheduleOA section. Y/N flags and coded values choose combo box indices, business
    ''' activity entries fill sprBusinessActivity_Sheet1 row by row, and numeric fields pass through
    ''' Val. A value outside the listed codes leaves its combo box as it was.
    ''' </summary>
    Private Sub ImportScheduleOA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule OA
        Dim NodeOS As XmlNode
        ' Uses the same whole-document search as ImportScheduleOS and relies on nsmgr in the same
        ' way to resolve strVar.
        NodeOS = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOA", nsmgr)
        If NodeOS Is Nothing Then Exit Sub
        If NodeOS.HasChildNodes = True Then
            Dim nodeOSInchilds As XmlNode
            For Each nodeOSInchilds In NodeOS.ChildNodes
                If Not nodeOSInchilds Is Nothing Then
                    Select Case nodeOSInchilds.Name.Replace(strVar, "")
                        Case "IncUnHeadBPFlag"
                            ' Y selects index 0 and N index 1. The mapping goes by index only, so
                            ' it depends on the order of the combo's items rather than their text.
                            Select Case nodeOSInchilds.InnerText
                                Case "Y"
                                    cboOA.SelectedIndex = 0
                                Case "N"
                                    cboOA.SelectedIndex = 1
                            End Select
                        Case "NatOfBus"
                            Dim J1 As Integer
                            If nodeOSInchilds.HasChildNodes = True Then
                                ' The row count is set to the child count only when there are more
                                ' than five children. With five or fewer, the existing rows are
                                ' kept, and rows beyond the entries keep whatever they held.
                                If nodeOSInchilds.ChildNodes.Count > 5 Then
                                    sprBusinessActivity_Sheet1.RowCount = nodeOSInchilds.ChildNodes.Count
                                End If

                                ' J1 is both the child index and the grid row. A child whose name
                                ' matches neither case therefore leaves its row untouched instead
                                ' of shifting later entries up.
                                For J1 = 0 To nodeOSInchilds.ChildNodes.Count - 1
                                    If nodeOSInchilds.ChildNodes(J1) IsNot Nothing Then
                                        Select Case nodeOSInchilds.ChildNodes(J1).Name.Replace(strVar, "")

                                            Case "NatureOfBusiness"
                                                ' Child 0 of the entry fills column 0. Child 1 is
                                                ' itself a container: its first child goes to column
                                                ' 1 and its optional second child to column 2.
                                                sprBusinessActivity_Sheet1.Cells(J1, 0).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(0).InnerText
                                                sprBusinessActivity_Sheet1.SetActiveCell(J1, 0)
                                                ' SendKeys.Send queues an Enter keystroke for
                                                ' whichever control has focus and returns at once.
                                                ' The message loop handles the keystroke later, so
                                                ' columns 1 and 2 are written before it arrives.
                                                SendKeys.Send("{ENTER}")
                                                sprBusinessActivity_Sheet1.Cells(J1, 1).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(0).InnerText

                                                ' XmlNodeList returns Nothing for an index past the
                                                ' end, so this test makes the second inner child
                                                ' optional. The first inner child has no such test
                                                ' and must be present.
                                                If Not nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(1) Is Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(J1, 2).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(1).InnerText
                                                End If
                                            ' Business entries are handled exactly like
                                            ' NatureOfBusiness ones, with the same child layout
                                            ' and the same queued Enter keystroke.
                                            Case "Business"
                                                sprBusinessActivity_Sheet1.Cells(J1, 0).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(0).InnerText
                                                sprBusinessActivity_Sheet1.SetActiveCell(J1, 0)
                                                SendKeys.Send("{ENTER}")
                                                sprBusinessActivity_Sheet1.Cells(J1, 1).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(0).InnerText

                                                If Not nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(1) Is Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(J1, 2).Text = nodeOSInchilds.ChildNodes(J1).ChildNodes(1).ChildNodes(1).InnerText
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NumberOfBranches"
                            ' Val returns a Double that is turned back into text, so "12" shows as
                            ' 12 and a value with no leading digits shows as 0.
                            txtNoOfBranches.Text = Val(nodeOSInchilds.InnerText)
                        Case "MethodOfAcct"
                            Select Case nodeOSInchilds.InnerText
                                ' MERC maps to index 0 and CASH to index 1. Any other text leaves
                                ' the selection unchanged.
                                Case "MERC"
                                    cboAccountingMethod.SelectedIndex = 0
                                Case "CASH"
                                    cboAccountingMethod.SelectedIndex = 1
                            End Select
                        Case "ChangeInAcctMethFlg"
                            Select Case nodeOSInchilds.InnerText
                                Case "Y"
                                    cboChangeInAccounting.SelectedIndex = 0
                                Case "N"
                                    cboChangeInAccounting.SelectedIndex = 1
                            End Select
                        Case "ProfDeviatDueAcctMeth"
                            ' Like the branch count, the text is normalised through Val, so
                            ' "-2500" becomes -2500.
                            txtEffectOnProfit.Text = Val(nodeOSInchilds.InnerText)
                        Case "MethodOfValClgStk"
                            If nodeOSInchilds.HasChildNodes = True Then
                                Dim nodeOSInchilds1 As XmlNode
                                ' The closing-stock children are matched by their own stripped
                                ' names, so their order in the file doesn't matter.
                                For Each nodeOSInchilds1 In nodeOSInchilds.ChildNodes
                                    If Not nodeOSInchilds1 Is Nothing Then
                                        Select Case nodeOSInchilds1.Name.Replace(strVar, "")
                                            Case "ValRawMaterial"
                                                Select Case nodeOSInchilds1.InnerText
                                                    ' Codes 1, 2 and 3 map in order to indices 0, 1 and
                                                    ' 2, and finished goods below use the same mapping.
                                                    ' Any other code leaves the combo as it was.
                                                    Case "1"
                                                        cboRawMaterial.SelectedIndex = 0
                                                    Case "2"
                                                        cboRawMaterial.SelectedIndex = 1
                                                    Case "3"
                                                        cboRawMaterial.SelectedIndex = 2
                                                End Select
                                            Case "ValFinishedGoods"
                                                Select Case nodeOSInchilds1.InnerText
                                                    Case "1"
                                                        cboFinishedGoods.SelectedIndex = 0
                                                    Case "2"
                                                        cboFinishedGoods.SelectedIndex = 1
                                                    Case "3"
                                                        cboFinishedGoods.SelectedIndex = 2
                                                End Select
                                            Case "ChngStockValMetFlg"
                                                Select Case nodeOSInchilds1.InnerText
                                                    Case "Y"
                                                        cboStockValuation.SelectedIndex = 0
                                                    Case "N"
                                                        cboStockValuation.SelectedIndex = 1
                                                End Select
                                            Case "EffectOnPL"
                                                ' Normalised through Val, like the other numeric
                                                ' fields in this routine.
                                                txtEffectOnProfitLoss.Text = Val(nodeOSInchilds1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region

End Class
