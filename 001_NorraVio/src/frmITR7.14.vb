' Fills the form's spreadsheet views and text boxes from an XML return document, with one routine
' per schedule section. Each routine finds its section with one XPath lookup ("//" plus strVar
' plus an element name, resolved through nsmgr), walks that section's direct children, removes
' strVar from each element name and sends the inner text to a fixed cell or a growing row through
' Select Case. A section missing from the document leaves its controls as they were. Values are
' copied as text, except that the special-rate percentage is scaled and the tax deposit date is
' reformatted; Option Strict Off lets the scaled Double go into a Text property without an
' explicit conversion.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sheet views written by the import routines below: the AMTC schedule grid, the 115TD schedule
    ''' grid and the deposit detail rows; WithEvents lets handlers in the class attach to their
    ''' events.
    ''' </summary>
    Friend WithEvents sprSchAMTC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch115TD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprERDetail_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Copies the ITRScheduleAMTC section into sprSchAMTC_Sheet1, with summary values in column 5
    ''' of fixed rows and one row per ScheduleAMTC child starting at row 7. Only the first matching
    ''' section in the document is read; if it is absent the sheet keeps its current contents.
    ''' </summary>
    Private Sub ImportITRScheduleAMTC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XmlNod As XmlNode
        Dim XmlInner As XmlNode
        Dim intRow As Integer
        ' Year rows begin at 7, below the fixed cells in rows 0 to 2 and above row 12 (current
        ' year) and row 13 (totals) written further down; intRow is not reset per ScheduleAMTC
        ' element, so successive elements fill rows 7, 8, 9 and so on.
        intRow = 7
        XmlInner = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleAMTC", nsmgr)
        If XmlInner Is Nothing Then Exit Sub
        If XmlInner.HasChildNodes Then
            For p As Integer = 0 To XmlInner.ChildNodes.Count - 1
                XmlNod = XmlInner.ChildNodes(p)
                If XmlNod IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, before matching; if an element name appears twice among the children,
                    ' the later one overwrites the same cell.
                    Select Case XmlNod.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = XmlNod.InnerText
                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = XmlNod.InnerText
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = XmlNod.InnerText
                        Case "ScheduleAMTC"
                            If XmlNod.HasChildNodes Then
                                For q As Integer = 0 To XmlNod.ChildNodes.Count - 1
                                    If XmlNod.ChildNodes(q) IsNot Nothing Then
                                        Select Case XmlNod.ChildNodes(q).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                sprSchAMTC_Sheet1.Cells(intRow, 0).Text = XmlNod.ChildNodes(q).InnerText
                                            Case "AmtCreditFwd"
                                                sprSchAMTC_Sheet1.Cells(intRow, 1).Text = XmlNod.ChildNodes(q).InnerText
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(intRow, 2).Text = XmlNod.ChildNodes(q).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(intRow, 3).Text = XmlNod.ChildNodes(q).InnerText
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(intRow, 4).Text = XmlNod.ChildNodes(q).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(intRow, 5).Text = XmlNod.ChildNodes(q).InnerText
                                                ' The row advances only after BalAmtCreditCarryFwd,
                                                ' so a year's fields must come before it in document
                                                ' order; for example, AssYr, AmtCreditFwd, then
                                                ' BalAmtCreditCarryFwd fill columns 0, 1 and 5 of
                                                ' row 7 and move on to row 8, while a field placed
                                                ' after it lands on row 8.
                                                intRow = intRow + 1
                                        End Select
                                    End If
                                Next
                            End If
                        Case "CurrAssYr"
                        Case "CurrYrAmtCreditFwd"
                            ' Current-year values use the fixed row 12 and totals the fixed row
                            ' 13, with columns matching the year rows (1 brought forward through 5
                            ' carried forward).
                            sprSchAMTC_Sheet1.Cells(12, 1).Text = XmlNod.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(12, 5).Text = XmlNod.InnerText
                        Case "TotAMTGross"
                            sprSchAMTC_Sheet1.Cells(13, 1).Text = XmlNod.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(13, 2).Text = XmlNod.InnerText
                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(13, 3).Text = XmlNod.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(13, 4).Text = XmlNod.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(13, 5).Text = XmlNod.InnerText
                        Case "TaxSection115JD"
                            sprSchAMTC_Sheet1.Cells(14, 5).Text = XmlNod.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC_Sheet1.Cells(15, 5).Text = XmlNod.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Imports two sections one after the other: the section named by RootNodeName into
    ''' sprIncChargebleIT3_Sheet1 and the totals text boxes, then Schedule115TD into
    ''' sprSch115TD_Sheet1. The second lookup runs whether or not the first section was found.
    ''' </summary>
    Private Sub ImportScheduleSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XmlNod As XmlNode
        Dim XmlInner As XmlNode
        Dim XML110 As XmlNode
        Dim intRow As Integer
        Dim intERRow As Short
        XmlInner = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' An empty branch instead of Exit Sub, so a missing first section still lets the
        ' Schedule115TD import below run.
        If XmlInner Is Nothing Then
        ElseIf XmlInner.HasChildNodes Then
            ' Special-rate rows are written from row 0, one row per SplCodeRateTax element that
            ' has children.
            intRow = 0
            For p As Integer = 0 To XmlInner.ChildNodes.Count - 1
                XmlNod = XmlInner.ChildNodes(p)
                If XmlNod Is Nothing = False Then
                    Select Case XmlNod.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If XmlNod.HasChildNodes Then
                                ' The sheet grows by at most one row per entry, and only when
                                ' intRow has reached RowCount; for example, with RowCount 2 the
                                ' third entry (intRow 2) raises RowCount to 3 before its cells are
                                ' written.
                                If intRow >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1
                                For ii As Integer = 0 To XmlNod.ChildNodes.Count - 1
                                    Dim myNode As XmlNode = XmlNod.ChildNodes.Item(ii)
                                    If myNode IsNot Nothing = True Then
                                        Select Case myNode.Name.Replace(strVar, "")
                                            Case "SecCode"
                                                ' The section code is not stored raw but passed
                                                ' through TPITRMod1.GetOSText first.
                                                sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = TPITRMod1.GetOSText(myNode.InnerText)
                                            Case "SplRatePercent"
                                                ' The document holds a whole percentage; Val takes
                                                ' the leading numeric part (0 if none) and dividing
                                                ' by 100 turns "30" into 0.3 for the cell.
                                                sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = Val(myNode.InnerText) / 100
                                            Case "SplRateInc"
                                                sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = myNode.InnerText
                                            Case "SplRateIncTax"
                                                sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = myNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Incremented only inside the HasChildNodes branch, so an empty
                                ' SplCodeRateTax takes no row.
                                intRow = intRow + 1
                            End If
                        ' The two totals go to text boxes rather than to sheet cells.
                        Case "TotSplRateInc"
                            txtSchdSITotal.Text = XmlNod.InnerText
                        Case "TotSplRateIncTax"
                            txtSITAXTotal.Text = XmlNod.InnerText
                    End Select
                End If
            Next
        End If
        ' Separate lookup of its own; if Schedule115TD is absent the method ends here and the
        ' 115TD sheet is left unchanged.
        XmlInner = XmlDoc.SelectSingleNode("//" & strVar & "Schedule115TD", nsmgr)
        If XmlInner Is Nothing Then Exit Sub
        If XmlInner.HasChildNodes Then
            For ik As Integer = 0 To XmlInner.ChildNodes.Count - 1
                XmlNod = XmlInner.ChildNodes(ik)
                If XmlNod IsNot Nothing Then
                    Select Case XmlNod.Name.Replace(strVar, "")
                        ' Each scalar element maps to column 1 of a fixed row, 0 through 13, in
                        ' the order of the schedule's lines.
                        Case "FMVTotTrustInst"
                            sprSch115TD_Sheet1.Cells(0, 1).Text = XmlNod.InnerText
                        Case "LessTotLiaTrustInst"
                            sprSch115TD_Sheet1.Cells(1, 1).Text = XmlNod.InnerText
                        Case "NetValAsst"
                            sprSch115TD_Sheet1.Cells(2, 1).Text = XmlNod.InnerText
                        Case "FMVAsstAcqrdRfrdSec101"
                            sprSch115TD_Sheet1.Cells(3, 1).Text = XmlNod.InnerText
                        Case "FMVAsstAcqPeriodFromDateCrtn"
                            sprSch115TD_Sheet1.Cells(4, 1).Text = XmlNod.InnerText
                        Case "FMVAsstTrnfsrdSec115TD2"
                            sprSch115TD_Sheet1.Cells(5, 1).Text = XmlNod.InnerText
                        Case "FMVTotal"
                            sprSch115TD_Sheet1.Cells(6, 1).Text = XmlNod.InnerText
                        Case "LiabilityRespectofAsset4Above"
                            sprSch115TD_Sheet1.Cells(7, 1).Text = XmlNod.InnerText
                        Case "AccretedIncomeSection115TD"
                            sprSch115TD_Sheet1.Cells(8, 1).Text = XmlNod.InnerText
                        Case "AddIncPay115TDMarginalRate"
                            sprSch115TD_Sheet1.Cells(9, 1).Text = XmlNod.InnerText
                        Case "InterestPayable115TE"
                            sprSch115TD_Sheet1.Cells(10, 1).Text = XmlNod.InnerText
                        Case "AddIncIntstPayb"
                            sprSch115TD_Sheet1.Cells(11, 1).Text = XmlNod.InnerText
                        Case "TaxIntstPaid"
                            sprSch115TD_Sheet1.Cells(12, 1).Text = XmlNod.InnerText
                        Case "NetPaybleRefble"
                            sprSch115TD_Sheet1.Cells(13, 1).Text = XmlNod.InnerText
                        Case "DepositofTaxAccInc"
                            For ijk As Integer = 0 To XML110.ChildNodes.Count - 1
                                Dim myNode1 As XmlNode = XML110.ChildNodes.Item(ijk)
                                If myNode1.HasChildNodes Then
                                    For isd As Integer = 0 To myNode1.ChildNodes.Count - 1
                                        If intERRow > (sprERDetail_Sheet1.RowCount - 1) Then sprERDetail_Sheet1.RowCount += 1
                                        Select Case myNode1.ChildNodes().Item(isd).Name.Replace(strVar, "")
                                            Case "DateDep"
                                                sprERDetail_Sheet1.Cells(intERRow, 0).Text = myNode1.ChildNodes().Item(isd).InnerText
                                            Case "NameBankBranch"
                                                sprERDetail_Sheet1.Cells(intERRow, 1).Text = myNode1.ChildNodes().Item(isd).InnerText
                                            Case "BSRCode"
                                                sprERDetail_Sheet1.Cells(intERRow, 2).Text = myNode1.ChildNodes().Item(isd).InnerText
                                            Case "SrlNoOfChaln"
                                                sprERDetail_Sheet1.Cells(intERRow, 3).Text = myNode1.ChildNodes().Item(isd).InnerText
                                            Case "Amount"
                                                sprERDetail_Sheet1.Cells(intERRow, 4).Text = myNode1.ChildNodes().Item(isd).InnerText
                                                intERRow = intERRow + 1
                                        End Select
                                    Next
                                End If
                            Next
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Loads ScheduleIT payment entries into sprAdvanceTax_Sheet1, one row for each child position,
    ''' then calls the sheet's change handler so that any logic there runs on the loaded rows.
    ''' </summary>
    Private Sub ImportScheduleIT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XmlNod As XmlNode
        Dim XmlInner As XmlNode
        Dim XmlChild As XmlNode
        XmlInner = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If XmlInner Is Nothing Then Exit Sub
        If XmlInner.HasChildNodes Then
            ' The row count is reset to the number of children only when there are more than 3;
            ' with 3 or fewer the sheet keeps its current rows. For example, 5 children give 5
            ' rows, and the child at position 4 writes row 4.
            If XmlInner.ChildNodes.Count > 3 Then sprAdvanceTax_Sheet1.RowCount = XmlInner.ChildNodes.Count
            ' The row index is the child's position among all children of ScheduleIT, so a
            ' non-TaxPayment child still uses up its row number and leaves that row unwritten.
            For p As Integer = 0 To XmlInner.ChildNodes.Count - 1
                XmlNod = XmlInner.ChildNodes(p)
                If XmlNod IsNot Nothing Then
                    Select Case XmlNod.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If XmlNod.HasChildNodes Then
                                For q As Integer = 0 To XmlNod.ChildNodes.Count - 1
                                    XmlChild = XmlNod.ChildNodes(q)
                                    If XmlChild IsNot Nothing Then
                                        Select Case XmlChild.Name.Replace(strVar, "")
                                            Case "PaymentType"
                                                sprAdvanceTax_Sheet1.Cells(p, 0).Text = XmlChild.InnerText
                                            Case "BSRCode"
                                                sprAdvanceTax_Sheet1.Cells(p, 1).Text = XmlChild.InnerText
                                            Case "DateDep"
                                                ' CDate parses using the current culture and throws
                                                ' InvalidCastException on text it cannot read; the
                                                ' result is stored as day/month/year.
                                                sprAdvanceTax_Sheet1.Cells(p, 2).Text = Format(CDate(XmlChild.InnerText), "dd/MM/yyyy")
                                            Case "SrlNoOfChaln"
                                                sprAdvanceTax_Sheet1.Cells(p, 3).Text = XmlChild.InnerText
                                            Case "Amt"
                                                sprAdvanceTax_Sheet1.Cells(p, 4).Text = XmlChild.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Calls the handler directly with a view over sprAdvanceTax and cell (0, 0), as if that
        ' cell had been edited, because setting cells from code above does not pass through this
        ' call.
        sprAdvanceTax_Change(New System.Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
    End Sub
End Class
