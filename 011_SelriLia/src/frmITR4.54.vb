' Loads two loss set-off schedules from an XML return into the form's spread grids. Each importer
' finds its schedule root by XPath, using the prefix passed in strVar and the namespace manager.
' It then walks the root's direct children and strips the prefix from each element name.
' Head-of-income elements are mapped to a grid row, and numbers are copied from that element's
' first child's children into fixed columns. Summary elements such as totals and balances write
' straight to reserved rows. Current-year set-off fills sprCurrYearSetoff_Sheet1, and
' brought-forward set-off fills sprSetoffBfLosses_Sheet1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ClsEmployeeMaster_And_TDS
Imports ClsLedgerMaster
Imports ClsChartOfAccounts
Imports ClsSchedules
Imports ClsUtilityFunction
Imports ClsClientMaster
Imports ClsReportGenerator
Imports ClsReportGeneratorDAL
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Xml
Imports System.Xml.XPath
Imports System
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the current-year set-off grid. Head rows are 1 to 12, with loss totals in row 0,
    ''' set-off totals in row 13 and balances after set-off in row 14.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error skips only the failing statement, so a malformed node leaves its cell
        ' unchanged and the import carries on instead of aborting.
        On Error Resume Next
        Dim RowIndex As Integer
        Dim ColIndex As Integer = 0
        'Start navigation
        Dim eLhs As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If eLhs IsNot Nothing Then
            Dim ChildLv2 As XmlNode
            If eLhs.HasChildNodes() = True Then
                For i As Integer = 0 To eLhs.ChildNodes.Count - 1
                    ChildLv2 = eLhs.ChildNodes(i)
                    If ChildLv2 IsNot Nothing Then


                        ' The prefix is removed so the cases compare bare element names. The heads
                        ' map in order from Salary at row 1 to OthSrcRaceHorse at row 12, so "HP"
                        ' lands in row 2 and "LTCG10Per" in row 9.
                        Select Case (ChildLv2.Name.Replace(strVar, ""))
                            Case "Salary"
                                RowIndex = 1
                            Case "HP"
                                RowIndex = 2
                            Case "BusProfExclSpecProf"
                                RowIndex = 3
                            Case "SpeculativeInc"
                                RowIndex = 4
                            Case "SpecifiedInc"
                                RowIndex = 5
                            Case "STCG15Per"
                                RowIndex = 6
                            Case "STCG30Per"
                                RowIndex = 7
                            Case "STCGAppRate"
                                RowIndex = 8
                            Case "LTCG10Per"
                                RowIndex = 9
                            Case "LTCG20Per"
                                RowIndex = 10
                            Case "OthSrcExclRaceHorse"
                                RowIndex = 11
                            Case "OthSrcRaceHorse"
                                RowIndex = 12
                            Case "TotalCurYr"
                                ' A value of -1 keeps the per-head copy below from running,
                                ' because this element holds totals written directly here.
                                RowIndex = -1
                                If ChildLv2.HasChildNodes() = True Then
                                    For z As Integer = 0 To ChildLv2.ChildNodes.Count - 1
                                        If ChildLv2.ChildNodes(z) IsNot Nothing Then
                                            Select Case ChildLv2.ChildNodes(z).Name.Replace(strVar, "")
                                                Case "TotHPlossCurYr"
                                                    ' Val parses only the leading numeric part and gives
                                                    ' 0 for non-numeric text, so "12,500" becomes 12 and
                                                    ' an empty element becomes 0. With Option Strict
                                                    ' Off, the Double is converted to a string for Text.
                                                    sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotBusLoss"
                                                    sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotOthSrcLossNoRaceHorse"
                                                    sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                            End Select
                                        End If
                                    Next z
                                End If
                            Case "TotalLossSetOff"
                                ' Set-off totals per loss column go to row 13, columns 2 to 4, in
                                ' the same column order as the row-0 loss totals.
                                RowIndex = -1
                                If ChildLv2.HasChildNodes() = True Then
                                    For z As Integer = 0 To ChildLv2.ChildNodes.Count - 1
                                        If ChildLv2.ChildNodes(z) IsNot Nothing Then
                                            Select Case ChildLv2.ChildNodes(z).Name.Replace(strVar, "")
                                                Case "TotHPlossCurYrSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(13, 2).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotBusLossSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(13, 3).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotOthSrcLossNoRaceHorseSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(13, 4).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                            End Select
                                        End If
                                    Next z
                                End If
                            Case "LossRemAftSetOff"
                                ' Losses still remaining after set-off go to row 14, columns 2 to
                                ' 4, below the set-off totals.
                                RowIndex = -1
                                If ChildLv2.HasChildNodes() = True Then
                                    For z As Integer = 0 To ChildLv2.ChildNodes.Count - 1
                                        If ChildLv2.ChildNodes(z) IsNot Nothing Then
                                            Select Case ChildLv2.ChildNodes(z).Name.Replace(strVar, "")
                                                Case "BalHPlossCurYrAftSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(14, 2).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "BalBusLossAftSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(14, 3).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                    sprCurrYearSetoff_Sheet1.Cells(14, 4).Text = Val(ChildLv2.ChildNodes(z).InnerText)
                                            End Select
                                        End If
                                    Next z
                                End If
                        End Select
                        ' Only the twelve head rows reach this copy. Rows 0, 13 and 14 were filled
                        ' by the summary branches above.
                        If (RowIndex >= 1 And RowIndex <= 12) Then
                            If ChildLv2.HasChildNodes() = True Then


                                ' Only the head element's first child is examined, whatever its
                                ' name, and its children carry the values. Any further children of
                                ' the head are ignored.
                                For z As Integer = 0 To ChildLv2.ChildNodes(0).ChildNodes.Count - 1
                                    Dim ChildLv3 As XmlNode = ChildLv2.ChildNodes(0).ChildNodes(z)
                                    If ChildLv3 IsNot Nothing Then
                                        ' The column layout is: 1 holds the current-year income
                                        ' under the head, 2 to 4 hold the losses set off against
                                        ' it, and 5 holds the income remaining after set-off. For
                                        ' example, an IncOfCurYrAfterSetOff of 3000 under "HP"
                                        ' writes 3000 to cell (2, 5).
                                        Select Case (ChildLv3.Name.Replace(strVar, ""))
                                            Case "IncOfCurYrUnderThatHead"
                                                sprCurrYearSetoff_Sheet1.Cells(RowIndex, 1).Text = Val(ChildLv3.InnerText)
                                            Case "HPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(RowIndex, 2).Text = Val(ChildLv3.InnerText)
                                            Case "BusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(RowIndex, 3).Text = Val(ChildLv3.InnerText)
                                            Case "OthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(RowIndex, 4).Text = Val(ChildLv3.InnerText)
                                            Case "IncOfCurYrAfterSetOff"
                                                sprCurrYearSetoff_Sheet1.Cells(RowIndex, 5).Text = Val(ChildLv3.InnerText)
                                        End Select

                                    End If
                                Next z
                            End If
                        End If

                    End If
                Next i
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the brought-forward set-off grid with the same walk as the current-year importer. Rows
    ''' are shifted up by one, so heads use rows 0 to 11, set-off totals use row 12, and the income
    ''' left after both set-offs goes to row 13, column 5.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' As in the current-year importer, an error on one value skips that statement only,
        ' leaving its cell untouched.
        On Error Resume Next
        Dim RowIndex As Integer
        Dim ColIndex As Integer = 0

        'Start navigation
        Dim eLhs As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If eLhs IsNot Nothing Then
            Dim ChildLv2 As XmlNode
            If eLhs.HasChildNodes() = True Then
                For i As Integer = 0 To eLhs.ChildNodes.Count - 1
                    ChildLv2 = eLhs.ChildNodes(i)
                    If ChildLv2 IsNot Nothing Then

                        ' Here "Salary" is row 0 rather than row 1, so the same head lands one row
                        ' higher than in the current-year grid. For example, "HP" goes to row 1
                        ' and "OthSrcRaceHorse" to row 11.
                        Select Case (ChildLv2.Name.Replace(strVar, ""))
                            Case "Salary"
                                RowIndex = 0
                            Case "HP"
                                RowIndex = 1
                            Case "BusProfExclSpecProf"
                                RowIndex = 2
                            Case "SpeculativeInc"
                                RowIndex = 3
                            Case "SpecifiedInc"
                                RowIndex = 4
                            Case "STCG15Per"
                                RowIndex = 5
                            Case "STCG30Per"
                                RowIndex = 6
                            Case "STCGAppRate"
                                RowIndex = 7
                            Case "LTCG10Per"
                                RowIndex = 8
                            Case "LTCG20Per"
                                RowIndex = 9
                            Case "OthSrcExclRaceHorse"
                                RowIndex = 10
                            Case "OthSrcRaceHorse"
                                RowIndex = 11
                            Case "TotalBFLossSetOff"
                                ' These totals are assigned through Value rather than Text, so the
                                ' cells receive the Double from Val instead of its string form.
                                RowIndex = -1
                                If ChildLv2.HasChildNodes() = True Then
                                    For z As Integer = 0 To ChildLv2.ChildNodes.Count - 1
                                        If ChildLv2.ChildNodes(z) IsNot Nothing Then
                                            Select Case ChildLv2.ChildNodes(z).Name.Replace(strVar, "")
                                                Case "TotBFLossSetoff"
                                                    ' Columns 2 to 4 of row 12 hold the brought-forward
                                                    ' loss, unabsorbed depreciation and
                                                    ' TotAllUs35cl4Setoff totals. They line up with the
                                                    ' per-head columns below.
                                                    sprSetoffBfLosses_Sheet1.Cells(12, 2).Value = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotUnabsorbedDeprSetoff"
                                                    sprSetoffBfLosses_Sheet1.Cells(12, 3).Value = Val(ChildLv2.ChildNodes(z).InnerText)
                                                Case "TotAllUs35cl4Setoff"
                                                    sprSetoffBfLosses_Sheet1.Cells(12, 4).Value = Val(ChildLv2.ChildNodes(z).InnerText)
                                            End Select
                                        End If
                                    Next z
                                End If
                            Case "IncomeOfCurrYrAftCYLABFLA"
                                ' The amount is read from the element's first child node directly.
                                ' If the element has no children, ChildNodes(0) is Nothing and the
                                ' access raises an error. That error is skipped, the cell keeps
                                ' its old value, and the next statement still sets RowIndex to -1.
                                sprSetoffBfLosses_Sheet1.Cells(13, 5).Value = Val(ChildLv2.ChildNodes(0).InnerText)
                                RowIndex = -1
                        End Select


                        ' The row range 0 to 11 admits only head rows, so the total row 12 and the
                        ' income row 13 are never overwritten by this copy.
                        If (RowIndex >= 0 And RowIndex <= 11) Then
                            If ChildLv2.HasChildNodes() = True Then

                                ' Values again come from the head's first child only. Column 1
                                ' takes the income carried over from the current-year set-off,
                                ' columns 2 to 4 the brought-forward amounts set off, and column 5
                                ' the income left after them.
                                For z As Integer = 0 To ChildLv2.ChildNodes(0).ChildNodes.Count - 1
                                    If ChildLv2.ChildNodes(0).ChildNodes(z) IsNot Nothing Then
                                        Select Case (ChildLv2.ChildNodes(0).ChildNodes(z).Name.Replace(strVar, ""))
                                            Case "IncOfCurYrUndHeadFromCYLA"
                                                ' Per-head cells are assigned through Text, unlike
                                                ' the totals above, so Val's result is stored as its
                                                ' string form. For example, "45000" becomes "45000"
                                                ' and non-numeric text becomes "0".
                                                sprSetoffBfLosses_Sheet1.Cells(RowIndex, 1).Text = Val(ChildLv2.ChildNodes(0).ChildNodes(z).InnerText)
                                            Case "BFlossPrevYrUndSameHeadSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(RowIndex, 2).Text = Val(ChildLv2.ChildNodes(0).ChildNodes(z).InnerText)
                                            Case "BFUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(RowIndex, 3).Text = Val(ChildLv2.ChildNodes(0).ChildNodes(z).InnerText)
                                            Case "BFAllUs35Cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(RowIndex, 4).Text = Val(ChildLv2.ChildNodes(0).ChildNodes(z).InnerText)
                                            Case "IncOfCurYrAfterSetOffBFLosses"
                                                sprSetoffBfLosses_Sheet1.Cells(RowIndex, 5).Text = Val(ChildLv2.ChildNodes(0).ChildNodes(z).InnerText)
                                        End Select
                                    End If
                                Next z
                            End If
                        End If

                    End If
                Next i
            End If
        End If
    End Sub
End Class
