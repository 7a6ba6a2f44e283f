' Fills the other-sources part of this form from an XML return. It finds the first ScheduleOS
' element, walks its children, and copies each recognised element's value into a text box or a
' spreadsheet row. Element names are matched after the prefix in strVar is removed, and amounts
' pass through Val, so empty or non-numeric text becomes 0. Detail rows for other gross income go
' either to fixed rows of sprOtherGross_Sheet1 or to growing rows of sprOSOther_Sheet1, depending
' on strAY, while DTAA rows fill sprOS2_Sheet1. Row counters start at zero on each call, so each
' sheet is written from its top row rather than appended to.
Imports System.Xml
Imports SelriLia.TPITRMod1
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level counter. The import method declares its own local i, which shadows this field, so
    ''' the loop below never changes it.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Sheet with one fixed row per code; the import writes amounts into column 1 of rows 0 to 7
    ''' when strAY is not before "2017-18".
    ''' </summary>
    Friend WithEvents sprOtherGross_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Receives the DividendIncome115BBF value from the special-rate section of the import.
    ''' </summary>
    Friend WithEvents txtOS115BBF As TextBox
    ''' <summary>
    ''' Receives the DividendIncome115BBE value from the special-rate section of the import.
    ''' </summary>
    Friend WithEvents txtOS115BBE As TextBox

    ''' <summary>
    ''' strVar is the element-name prefix that nsmgr resolves. It is used both in the XPath query
    ''' and, through Replace, to strip names before matching. For example, with strVar "ITRForm:",
    ''' the element "ITRForm:DividendGross" is matched as "DividendGross".
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'schedule OS
        Dim RowNo As Integer

        ' From here on, any runtime error continues at the next statement. An element with fewer
        ' children than the code indexes leaves that field or cell unchanged and does not stop the
        ' import.
        On Error Resume Next
        ' Next free row in sprOSOther_Sheet1. It is shared by every OthersGrossDtls element in
        ' both year branches, so rows are filled in document order. RowNo, declared above, does
        ' the same job for sprOS2_Sheet1 and also starts at 0.
        Dim RowNo1 As Integer = 0
        Dim IncomeOSNode, IncomeNode, IncomeChildNode As XmlNode

        ' The "//" query searches the whole document and takes only the first ScheduleOS element,
        ' so a second schedule would be ignored.
        IncomeOSNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleOS", nsmgr)
        ' Without a ScheduleOS element the form is left exactly as it was.
        If IncomeOSNode Is Nothing Then Exit Sub

        If IncomeOSNode Is Nothing Then Exit Sub
        ' Each direct child of ScheduleOS is matched by its name without the prefix. Unrecognised
        ' names fall through the Select Case and are skipped.
        If IncomeOSNode.HasChildNodes Then
            Dim i As Integer
            For i = 0 To IncomeOSNode.ChildNodes.Count - 1
                IncomeNode = IncomeOSNode.ChildNodes(i)
                If IncomeNode IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix in the name, not only a
                    ' leading one.
                    Select Case IncomeNode.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            ' Children of this element carry the non-race-horse figures, including
                            ' the nested detail and special-rate sections handled below.
                            If IncomeNode.HasChildNodes Then
                                Dim j As Integer
                                For j = 0 To IncomeNode.ChildNodes.Count - 1
                                    IncomeChildNode = IncomeNode.ChildNodes(j)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                ' Val reads the leading number, and the result is
                                                ' converted back to text. For example, "1500.00"
                                                ' becomes 1500 and shows as "1500".
                                                txtDividendsIncome.Text = Val(IncomeChildNode.InnerText)
                                            Case "InterestGross"
                                                txtInterestIncome.Text = Val(IncomeChildNode.InnerText)
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = Val(IncomeChildNode.InnerText)
                                            Case "OthersGrossDtls"
                                                ' The year string is compared as text. "2016-17"
                                                ' sorts before "2017-18" and takes the first branch,
                                                ' while "2017-18" or "2018-19" fall to Case Else.
                                                Select Case strAY
                                                    Case < "2017-18"
                                                        ' Grows the sheet by one row when the counter has
                                                        ' reached RowCount. This way the cell writes below
                                                        ' always land on an existing row.
                                                        If RowNo1 >= sprOSOther_Sheet1.RowCount Then
                                                            sprOSOther_Sheet1.RowCount += 1
                                                        End If
                                                        ' With two children, the layout is code then amount.
                                                        ' A "5BB" entry is written only when its amount is
                                                        ' above 0; any other code is written whatever its
                                                        ' amount. The counter advances only when a row is
                                                        ' written.
                                                        If IncomeChildNode.ChildNodes.Count = 2 Then
                                                            If IncomeChildNode.ChildNodes(0).InnerText = "5BB" Then
                                                                If Val(IncomeChildNode.ChildNodes(1).InnerText) > 0 Then
                                                                    ' GetOSText turns the code into the text shown in
                                                                    ' column 0.
                                                                    sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                                    sprOSOther_Sheet1.Cells(RowNo1, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                                    RowNo1 += 1
                                                                End If
                                                            Else
                                                                sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RowNo1, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                                RowNo1 += 1
                                                            End If
                                                        ElseIf IncomeChildNode.ChildNodes.Count = 3 Then
                                                            sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(RowNo1, 1).Value = Val(IncomeChildNode.ChildNodes(2).InnerText)
                                                            sprOSOther_Sheet1.Cells(RowNo1, 2).Text = IncomeChildNode.ChildNodes(1).InnerText
                                                            RowNo1 += 1
                                                        Else
                                                            If IncomeChildNode.ChildNodes(0).InnerText = "5BB" Then
                                                                If Val(IncomeChildNode.ChildNodes(1).InnerText) > 0 Then
                                                                    sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                                    sprOSOther_Sheet1.Cells(RowNo1, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                                    RowNo1 += 1
                                                                End If
                                                            Else
                                                                sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RowNo1, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                                RowNo1 += 1
                                                            End If
                                                        End If
                                                    Case Else
                                                        ' From "2017-18" on, the code chooses a fixed row of
                                                        ' sprOtherGross_Sheet1. Because each code has one
                                                        ' row, a code that repeats in the XML overwrites its
                                                        ' earlier amount.
                                                        Select Case IncomeChildNode.ChildNodes(0).InnerText.ToString()
                                                            Case "5BB"
                                                                sprOtherGross_Sheet1.Cells(0, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE68"
                                                                sprOtherGross_Sheet1.Cells(1, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE69"
                                                                sprOtherGross_Sheet1.Cells(2, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE69A"
                                                                sprOtherGross_Sheet1.Cells(3, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE69B"
                                                                sprOtherGross_Sheet1.Cells(4, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE69C"
                                                                sprOtherGross_Sheet1.Cells(5, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE69D"
                                                                sprOtherGross_Sheet1.Cells(6, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            Case "5BBE"
                                                                sprOtherGross_Sheet1.Cells(7, 1).Value = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                            ' Codes without a fixed row become rows of
                                                            ' sprOSOther_Sheet1, with the text from GetOSText in
                                                            ' column 0 and the amount in column 1.
                                                            Case Else
                                                                ' Growing when the counter reaches RowCount - 1
                                                                ' keeps a spare empty row after the last one
                                                                ' written. For example, with 3 rows and a counter of
                                                                ' 2, the sheet grows to 4, row 2 is filled, and row
                                                                ' 3 stays blank.
                                                                If RowNo1 >= (sprOSOther_Sheet1.RowCount - 1) Then
                                                                    sprOSOther_Sheet1.RowCount += 1
                                                                End If
                                                                sprOSOther_Sheet1.Cells(RowNo1, 0).Text = GetOSText(IncomeChildNode.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RowNo1, 1).Text = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                                RowNo1 += 1
                                                        End Select
                                                End Select

                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = Val(IncomeChildNode.InnerText)
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = Val(IncomeChildNode.InnerText)
                                            Case "IncChargblSplRateOS"
                                                ' Special-rate figures sit one level deeper. Each
                                                ' child is matched by name the same way, and unknown
                                                ' names are skipped.
                                                If IncomeChildNode.HasChildNodes Then
                                                    Dim SplRateNode As XmlNode
                                                    Dim m As Integer
                                                    For m = 0 To IncomeChildNode.ChildNodes.Count - 1
                                                        SplRateNode = IncomeChildNode.ChildNodes(m)
                                                        If SplRateNode IsNot Nothing Then
                                                            Select Case SplRateNode.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = Val(SplRateNode.InnerText)
                                                                Case "DividendIncome115BBE"
                                                                    txtOS115BBE.Text = Val(SplRateNode.InnerText)
                                                                Case "DividendIncome115BBF"
                                                                    txtOS115BBF.Text = Val(SplRateNode.InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = Val(SplRateNode.InnerText)
                                                                Case "NRIOsDTAA"
                                                                    ' Each child of NRIOsDTAA becomes one row of
                                                                    ' sprOS2_Sheet1. Its children are read by position:
                                                                    ' 0 to 2 as text, 3 as a rate, 4 as a Y/N flag, 5 as
                                                                    ' a code and 6 as an amount.
                                                                    If SplRateNode.HasChildNodes Then
                                                                        Dim k As Short
                                                                        For k = 0 To SplRateNode.ChildNodes.Count - 1
                                                                            ' The same spare-row rule as in sprOSOther_Sheet1
                                                                            ' applies. The sheet grows once RowNo reaches
                                                                            ' RowCount - 1, so a blank row always follows the
                                                                            ' last DTAA row.
                                                                            If RowNo < (sprOS2_Sheet1.RowCount - 1) Then
                                                                            Else
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If
                                                                            Dim IncomeGrandChildNode As XmlNode
                                                                            IncomeGrandChildNode = SplRateNode.ChildNodes(k)
                                                                            sprOS2_Sheet1.Cells(RowNo, 0).Text = IIf(IncomeGrandChildNode.ChildNodes(0) Is Nothing, "", IncomeGrandChildNode.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(RowNo, 1).Text = IIf(IncomeGrandChildNode.ChildNodes(1) Is Nothing, "", IncomeGrandChildNode.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(RowNo, 2).Text = IIf(IncomeGrandChildNode.ChildNodes(2) Is Nothing, "", IncomeGrandChildNode.ChildNodes(2).InnerText)
                                                                            ' The number is divided by 100 before it is stored.
                                                                            ' For example, "15" is stored as 0.15.
                                                                            sprOS2_Sheet1.Cells(RowNo, 3).Value = Val(IIf(IncomeGrandChildNode.ChildNodes(3) Is Nothing, "", Val(IncomeGrandChildNode.ChildNodes(3).InnerText) / 100))
                                                                            ' "Y" shows as "Yes" and "N" as "No"; any other
                                                                            ' value leaves the cell blank.
                                                                            If IIf(IncomeGrandChildNode.ChildNodes(4) Is Nothing, "", IncomeGrandChildNode.ChildNodes(4).InnerText) = "Y" Then
                                                                                sprOS2_Sheet1.Cells(RowNo, 4).Text = IIf(IncomeGrandChildNode.ChildNodes(4) Is Nothing, "", "Yes")
                                                                            Else
                                                                                If IIf(IncomeGrandChildNode.ChildNodes(4) Is Nothing, "", IncomeGrandChildNode.ChildNodes(4).InnerText) = "N" Then
                                                                                    sprOS2_Sheet1.Cells(RowNo, 4).Text = IIf(IncomeGrandChildNode.ChildNodes(4) Is Nothing, "", "No")
                                                                                Else
                                                                                    sprOS2_Sheet1.Cells(RowNo, 4).Text = IIf(IncomeGrandChildNode.ChildNodes(4) Is Nothing, "", "")
                                                                                End If
                                                                            End If
                                                                            ' Known codes are replaced by a fixed description in
                                                                            ' column 5. An unknown code leaves that cell as it
                                                                            ' was.
                                                                            Select Case IncomeGrandChildNode.ChildNodes(5).InnerText
                                                                                Case "5A1ai"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)a(i)-Dividends interest and income from units purchase in foreign currency"
                                                                                Case "5A1aii"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115(1)(a)(ii)-Interest received from govt/Indian concerns received in Foreign Currency"
                                                                                Case "5A1aiia"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(a)(iia)-Interest From Infrastructure Debt Fund"
                                                                                Case "5A1aiiaa"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(a)(iiaa)-Interest as per Sec.194LC"
                                                                                Case "5A1aiiab"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(a)(iiab)-Interest as per Sec.194LD"
                                                                                Case "5A1aiiac"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(a)(iiac)-Interest as per Sec.194LBA"
                                                                                Case "5A1aiii"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(a)(iii)-Income received in respect of units of UTI purchased in Foreign Currency"
                                                                                Case "5A1bA"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(b)(A)-Income from royalty and technical services"
                                                                                Case "5A1bB"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115A(1)(b)(B)-Income from royalty and technical services"
                                                                                Case "5AC1ab"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115AC(1)(a & b)-Income from bonds or GDR purchased in Foreign Currency-non-resident"
                                                                                Case "5AD1i"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115AD(1)(i)-Income received by an FII in respect of securities(other than units as per Sec 115AB)"
                                                                                Case "5AD1iP"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115AD(1)(i)-Income received by an FII in respect of bonds or government securities as per Sec 194LD"
                                                                                Case "5BBA"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115BBA-Tax on non-residents sportsmen or sports associations"
                                                                                Case "5AB1a"
                                                                                    sprOS2_Sheet1.Cells(RowNo, 5).Text = "115AB(1)(a)-Income in respect of unit - off-shore fund"
                                                                            End Select
                                                                            ' The amount goes into column 6 as a number, with
                                                                            ' Val giving 0 for empty text.
                                                                            sprOS2_Sheet1.Cells(RowNo, 6).Value = Val(IIf(IncomeGrandChildNode.ChildNodes(6) Is Nothing, 0, IncomeGrandChildNode.ChildNodes(6).InnerText))
                                                                            ' RowNo is not reset between NRIOsDTAA elements, so
                                                                            ' a second such element adds rows after the first
                                                                            ' instead of overwriting them.
                                                                            RowNo += 1
                                                                        Next
                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    txtDTAA.Text = Val(SplRateNode.InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(SplRateNode.InnerText)
                                                            End Select
                                                        End If
                                                    Next m
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = Val(IncomeChildNode.InnerText)
                                            Case "Deductions"
                                                ' The three children are read by position, not by
                                                ' name, as expenses, depreciation and total. Their
                                                ' order in the XML therefore decides which box each
                                                ' value lands in.
                                                If IncomeChildNode.HasChildNodes Then
                                                    txtExpensesSec57.Text = Val(IncomeChildNode.ChildNodes(0).InnerText)
                                                    txtDepreciationSec57.Text = Val(IncomeChildNode.ChildNodes(1).InnerText)
                                                    txtTotalSec57.Text = Val(IncomeChildNode.ChildNodes(2).InnerText)
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = Val(IncomeChildNode.InnerText)
                                        End Select
                                    End If
                                Next j
                            End If
                        ' This and the cases that follow are direct children of ScheduleOS, not of
                        ' IncOthThanOwnRaceHorse.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = Val(IncomeNode.InnerText)
                        Case "IncFromOwnHorse"
                            ' The race-horse children are also read by position, as receipts,
                            ' deduction and balance, into the three text boxes.
                            txtReceiptRaceHorse.Text = Val(IncomeNode.ChildNodes(0).InnerText)
                            txtDeductionSec57RaceHorse.Text = Val(IncomeNode.ChildNodes(1).InnerText)
                            txtBalanceRaceHorseIncome.Text = Val(IncomeNode.ChildNodes(2).InnerText)
                        Case "IncChargeable"
                            txtOtherSourceIncome.Text = Val(IncomeNode.InnerText)
                    End Select
                End If
            Next i
        End If
    End Sub
End Class
