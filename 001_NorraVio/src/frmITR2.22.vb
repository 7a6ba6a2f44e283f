' Loads the "other sources" income schedule from an already-parsed XML return into the controls of
' frmITR2. The import method finds the schedule's root element, then walks its children in
' document order. It picks the target for each element by the element's name with the namespace
' prefix removed. Scalar totals are copied into text boxes, and repeating detail entries fill
' three spread sheets, which grow a row at a time as entries arrive. The caller must supply a
' namespace manager that resolves the prefix passed in, or the root lookup finds nothing and the
' form is left untouched.
Imports System.Math
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Xml.Xsl
Imports System.Xml.XPath
Imports System.xml.Serialization
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports NorraVio.OfflineToolITR2018

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the schedule's values into the form. strVar is the element prefix: it is put in front
    ''' of RootNodeName for the XPath lookup, and it is stripped from every child name before the
    ''' Select Case, so the case labels can use bare names. Replace removes every occurrence of
    ''' strVar in a name, not just a leading one. Elements whose stripped name matches no case are
    ''' skipped without error.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Next free row in sprOSOther. It is shared by the "5BB" branch and the Case Else branch,
        ' so both kinds of entry land in one list in the order they appear in the XML.
        Dim intRow As Integer
        Dim node As XmlNode
        Dim Noderow As XmlNode
        intRow = 0

        Dim i As Short

        i = 0
        ' The "//" axis searches the whole document and returns only the first matching element. A
        ' second copy of the schedule elsewhere in the file is ignored.
        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no schedule element present, the method returns before writing anything, so every
        ' control keeps whatever value it already had.
        If node Is Nothing Then Exit Sub
        If node.HasChildNodes = True Then
            ' Top-level children fall into three groups: income other than race horses, totals,
            ' and race-horse income. Each is handled independently, so their order in the XML does
            ' not matter.
            For ctr As Integer = 0 To node.ChildNodes.Count - 1
                Noderow = node.ChildNodes(ctr)
                If Not Noderow Is Nothing Then
                    ' Stripping the prefix lets the case labels stay the same whatever prefix the
                    ' file uses.
                    Select Case Noderow.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If Noderow.HasChildNodes = True Then
                                ' Each child of IncOthThanOwnRaceHorse is either a single value
                                ' copied to a text box or a container that is walked further
                                ' below.
                                For row As Integer = 0 To Noderow.ChildNodes.Count - 1
                                    Dim detailOneNode As XmlNode = Noderow.ChildNodes(row)
                                    If Not detailOneNode Is Nothing Then
                                        Select Case detailOneNode.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                ' Plain text-box fields take InnerText as-is,
                                                ' without Val, so the text in the file appears
                                                ' unchanged. Some fields further down go through Val
                                                ' and are shown as numbers instead.
                                                txtDividendsIncome.Text = detailOneNode.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = detailOneNode.InnerText
                                            Case "IntrstFrmSavingBank"
                                                txtOSbnksaving.Text = detailOneNode.InnerText
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = detailOneNode.InnerText
                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = detailOneNode.InnerText
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = detailOneNode.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = detailOneNode.InnerText
                                            Case "OthersGrossDtls"
                                                Dim strv As String
                                                ' An OthersGrossDtls entry is read by position:
                                                ' child 0 holds a code and child 1 holds an amount.
                                                ' Known codes go to fixed rows of column 1 in
                                                ' sprOtherGross. Every other code is added as a new
                                                ' row in sprOSOther.
                                                strv = detailOneNode.ChildNodes(0).InnerText.ToString
                                                Select Case strv
                                                    Case "68"
                                                        ' Val reads the leading numeric part of the text.
                                                        ' For example, "2500" gives 2500, and text with no
                                                        ' leading digits gives 0, so a malformed amount
                                                        ' shows as zero instead of raising an error.
                                                        sprOtherGross_Sheet1.Cells(0, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "69"
                                                        sprOtherGross_Sheet1.Cells(1, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "69A"
                                                        sprOtherGross_Sheet1.Cells(2, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "69B"
                                                        sprOtherGross_Sheet1.Cells(3, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "69C"
                                                        sprOtherGross_Sheet1.Cells(4, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "69D"
                                                        sprOtherGross_Sheet1.Cells(5, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "5BBE"
                                                        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "aggrtvaluewithoutcons562x"
                                                        ' The codes ending in "562x" fill rows 8 to 13. Row
                                                        ' 7 of sprOtherGross is never written by this
                                                        ' method.
                                                        sprOtherGross_Sheet1.Cells(8, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "immovpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(9, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)

                                                    Case "immovpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(10, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)

                                                    Case "anyotherpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(11, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "anyotherpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(12, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)
                                                    Case "Tot562x"
                                                        sprOtherGross_Sheet1.Cells(13, 1).Value = Val(detailOneNode.ChildNodes(1).InnerText)

                                                    ' Before each write, the sheet grows whenever intRow
                                                    ' reaches the last existing row. This keeps one
                                                    ' empty row below the data. For example, with
                                                    ' RowCount 3 and intRow 2, the test 2 >= 2 raises
                                                    ' RowCount to 4, row 2 is filled and row 3 stays
                                                    ' blank.
                                                    Case "5BB"
                                                        If intRow >= sprOSOther_Sheet1.RowCount - 1 Then
                                                            sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
                                                        End If
                                                        ' Column 0 holds the text GetOSText returns for the
                                                        ' entry's code. Column 1 holds the amount passed
                                                        ' through Val, so it is displayed as a number.
                                                        sprOSOther_Sheet1.Cells(intRow, 0).Text = GetOSText(detailOneNode.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(intRow, 1).Text = Val(detailOneNode.ChildNodes(1).InnerText)
                                                        intRow = intRow + 1
                                                    Case Else
                                                        If intRow >= sprOSOther_Sheet1.RowCount - 1 Then
                                                            sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
                                                        End If
                                                        ' Entries with three children carry an extra middle
                                                        ' value. In that case the middle child goes to
                                                        ' column 2 and the third child's text goes to column
                                                        ' 1, so the amount always ends up in column 1 in
                                                        ' both the two-child and three-child layouts.
                                                        If detailOneNode.ChildNodes.Count = 3 Then
                                                            sprOSOther_Sheet1.Cells(intRow, 0).Text = GetOSText(detailOneNode.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(intRow, 2).Text = detailOneNode.ChildNodes(1).InnerText
                                                            sprOSOther_Sheet1.Cells(intRow, 1).Text = detailOneNode.ChildNodes(2).InnerText
                                                        Else

                                                            sprOSOther_Sheet1.Cells(intRow, 0).Text = GetOSText(detailOneNode.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(intRow, 1).Text = Val(detailOneNode.ChildNodes(1).InnerText)
                                                        End If

                                                        ' Both the three-child and two-child paths advance
                                                        ' the shared row counter once per entry.
                                                        intRow = intRow + 1
                                                End Select
                                            Case "OthersGross"
                                                ' OthersGross and TotalOSGross are read as totals
                                                ' stated in the file. They are not summed from the
                                                ' detail rows filled above.
                                                txtOtherGrossIncome.Text = detailOneNode.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = detailOneNode.InnerText
                                            ' IncChargblSplRateOS is a container. Its children are
                                            ' matched by stripped name, so their order inside it
                                            ' does not matter.
                                            Case "IncChargblSplRateOS"
                                                If detailOneNode.HasChildNodes = True Then
                                                    For row1 As Integer = 0 To detailOneNode.ChildNodes.Count - 1
                                                        Dim detailvalue As XmlNode = detailOneNode.ChildNodes(row1)
                                                        If Not detailvalue Is Nothing Then
                                                            Select Case detailvalue.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = IIf(detailvalue.ChildNodes(0) Is Nothing, 0, detailvalue.ChildNodes(0).InnerText)

                                                                Case "DividendIncome115BBDA"
                                                                    txtOS115BBDA.Text = IIf(detailvalue.ChildNodes(0) Is Nothing, 0, detailvalue.ChildNodes(0).InnerText)

                                                                Case "DividendIncome115BBE"
                                                                    txtOS115BBE.Text = IIf(detailvalue.ChildNodes(0) Is Nothing, 0, detailvalue.ChildNodes(0).InnerText)

                                                                Case "DividendIncome115BBF"
                                                                    txtOS115BBF.Text = IIf(detailvalue.ChildNodes(0) Is Nothing, 0, detailvalue.ChildNodes(0).InnerText)

                                                                Case "DividendIncome115BBG"
                                                                    txtOS115BBG.Text = IIf(detailvalue.ChildNodes(0) Is Nothing, 0, detailvalue.ChildNodes(0).InnerText)

                                                                Case "SecXIIOth"
                                                                    ' SecXIIOth reads its first child's text directly,
                                                                    ' with no fallback value.
                                                                    txtOthIncomeUndXIIA.Text = detailvalue.ChildNodes(0).InnerText

                                                                Case "NRIOsDTAA"
                                                                    If detailvalue.HasChildNodes = True Then
                                                                        ' Each child of NRIOsDTAA becomes one row of sprOS2,
                                                                        ' and the row index follows the child's position,
                                                                        ' starting at 0. The sheet grows under the same
                                                                        ' one-spare-row rule used for sprOSOther.
                                                                        For dtaaRow As Short = 0 To detailvalue.ChildNodes.Count - 1
                                                                            If dtaaRow >= sprOS2_Sheet1.RowCount - 1 Then
                                                                                sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
                                                                            End If
                                                                            Dim dtaaNode As XmlNode = detailvalue.ChildNodes(dtaaRow)
                                                                            ' Within a DTAA entry, each field is placed in a
                                                                            ' fixed column chosen by its element name, so its
                                                                            ' order in the XML does not matter. Fields with
                                                                            ' unknown names are dropped.
                                                                            For col As Integer = 0 To dtaaNode.ChildNodes.Count - 1
                                                                                Select Case dtaaNode.ChildNodes(col).Name.Replace(strVar, "")
                                                                                    Case "DTAAamt"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 0).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "NatureOfIncome"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 1).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "CountryName"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 2).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "CountryCode"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 3).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "DTAAarticle"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 4).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "RateAsPerTreaty"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 5).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "TaxRescertifiedFlag"
                                                                                        ' Only the exact text "Y" shows as "Yes". Anything
                                                                                        ' else, including an empty value or lowercase "y",
                                                                                        ' shows as "No".
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 6).Text = IIf(dtaaNode.ChildNodes(col).InnerText = "Y", "Yes", "No")
                                                                                    Case "ItemNoincl"
                                                                                        ' The item number is turned into display text by
                                                                                        ' GetSecDescriptionNRIOsDTAA before it is stored,
                                                                                        ' instead of the raw code being kept.
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 7).Text = GetSecDescriptionNRIOsDTAA(dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "RateAsPerITAct"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 8).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                    Case "ApplicableRate"
                                                                                        sprOS2_Sheet1.Cells(dtaaRow, 9).Text = IIf(dtaaNode.ChildNodes(col) Is Nothing, "", dtaaNode.ChildNodes(col).InnerText)
                                                                                End Select
                                                                            Next
                                                                        Next
                                                                    End If

                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' These two special-rate totals pass through Val, so
                                                                    ' non-numeric text shows as 0. Most other totals in
                                                                    ' this method are copied as raw text.
                                                                    txtDTAA.Text = Val(detailvalue.ChildNodes(0).InnerText)

                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(detailvalue.ChildNodes(0).InnerText)

                                                            End Select

                                                        End If
                                                    Next
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                ' GrossAmtChargblNormalRate fills the balance box.
                                                ' It is read as a stated value, not computed from
                                                ' the special-rate figures.
                                                txtBalanceOtherSources.Text = detailOneNode.InnerText
                                            Case "Deductions"
                                                If detailOneNode.HasChildNodes = True Then
                                                    ' Deductions children are matched by name into the
                                                    ' three section 57 boxes. Any other child is
                                                    ' ignored.
                                                    For row1 As Integer = 0 To detailOneNode.ChildNodes.Count - 1
                                                        Select Case detailOneNode.ChildNodes(row1).Name.Replace(strVar, "")
                                                            Case "Expenses"
                                                                txtExpensesSec57.Text = IIf(detailOneNode.ChildNodes(row1) Is Nothing, 0, detailOneNode.ChildNodes(row1).InnerText)
                                                            Case "Depreciation"
                                                                txtDepreciationSec57.Text = IIf(detailOneNode.ChildNodes(row1) Is Nothing, 0, detailOneNode.ChildNodes(row1).InnerText)
                                                            Case "TotDeductions"
                                                                txtTotalSec57.Text = IIf(detailOneNode.ChildNodes(row1) Is Nothing, 0, detailOneNode.ChildNodes(row1).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "AmtNotDeductibleUs58"
                                                ' The section 58 and 59 amounts for ordinary income
                                                ' are stored in their own boxes, separate from the
                                                ' race-horse versions filled further below.
                                                txtOSDed58.Text = detailOneNode.InnerText
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = detailOneNode.InnerText
                                            Case "BalanceNoRaceHorse"
                                                ' BalanceNoRaceHorse is the stated closing figure
                                                ' for income other than race horses, copied
                                                ' verbatim.
                                                txtIncomeFrmOthSrc.Text = detailOneNode.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotOthSrcNoRaceHorse"
                            ' TotOthSrcNoRaceHorse is a single-value element at the schedule's top
                            ' level, copied as raw text.
                            txtOtherIncomeOthSource.Text = Noderow.InnerText
                        Case "IncFromOwnHorse"
                            ' IncFromOwnHorse is walked without a HasChildNodes check. An element
                            ' with no children simply runs the loop zero times and leaves the
                            ' race-horse boxes unchanged.
                            For row As Integer = 0 To Noderow.ChildNodes.Count - 1
                                Select Case Noderow.ChildNodes(row).Name.Replace(strVar, "")
                                    Case "Receipts"
                                        txtReceiptRaceHorse.Text = IIf(Noderow.ChildNodes(row) Is Nothing, 0, Noderow.ChildNodes(row).InnerText)
                                    Case "DeductSec57"
                                        txtDeductionSec57RaceHorse.Text = IIf(Noderow.ChildNodes(row) Is Nothing, 0, Noderow.ChildNodes(row).InnerText)
                                    Case "AmtNotDeductibleUs58"
                                        txtOSDed58RaceHor.Text = IIf(Noderow.ChildNodes(row) Is Nothing, 0, Noderow.ChildNodes(row).InnerText)
                                    Case "ProfitChargTaxUs59"
                                        txtOSDed59RaceHor.Text = IIf(Noderow.ChildNodes(row) Is Nothing, 0, Noderow.ChildNodes(row).InnerText)
                                    Case "BalanceOwnRaceHorse"
                                        txtBalanceRaceHorseIncome.Text = IIf(Noderow.ChildNodes(row) Is Nothing, 0, Noderow.ChildNodes(row).InnerText)
                                End Select
                            Next
                        Case "IncChargeable"
                            ' IncChargeable is the schedule's overall chargeable figure. It is
                            ' copied as raw text, like the other single-value totals.
                            txtOtherSourceIncome.Text = Noderow.InnerText
                    End Select
                End If

            Next

        End If
    End Sub
End Class
