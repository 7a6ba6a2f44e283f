' Copies an other-sources income section of an XML return into this form's text boxes and grid
' sheets. The method finds the section's root element by a namespace prefix and name, then walks
' its children and their descendants. Each element is dispatched by its name with the prefix
' stripped, so where a value lands depends on both its name and its parent group. Scalar amounts
' overwrite single text boxes, and repeated groups become grid rows, with the grid growing one row
' at a time to keep a spare row. Two top-level groups fill fixed rows 0 and 1 of the accrual grid
' by child position, not by name.
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the namespace prefix: it is put in front of RootNodeName in the XPath and stripped
    ''' from every element name before matching, so nsmgr must resolve it. Neither ByRef argument is
    ''' reassigned. Values are copied as raw text with no numeric checks, except
    ''' TotOthSrcNoRaceHorse, which goes through Val, and TaxRescertifiedFlag, which becomes Yes/No.
    ''' If the root is missing, no control is touched.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim Count As Integer = 0
        Dim Rowss As Integer
        Dim XmlNodeRoot As XmlNode
        Dim j As Short = 0

        ' "//" searches the whole document and the first match in document order is used. With
        ' strVar "p:" and RootNodeName "ScheduleOS", the XPath is "//p:ScheduleOS". A prefix that
        ' nsmgr does not define makes SelectSingleNode throw an XPathException.
        XmlNodeRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If XmlNodeRoot Is Nothing Then
            Exit Sub
        End If

        If XmlNodeRoot.HasChildNodes = True Then
            Dim XmlNode As XmlNode
            ' Count - 1 is the inclusive upper bound for the zero-based For loop, and every loop
            ' below uses the same pattern. For an element with no children this gives -1, so the
            ' loop body never runs.
            Rowss = XmlNodeRoot.ChildNodes.Count - 1
            Dim i As Integer = 0
            For i = 0 To Rowss
                XmlNode = XmlNodeRoot.ChildNodes(i)
                If XmlNode IsNot Nothing Then

                    ' Replace removes every occurrence of strVar in the name, not only the leading
                    ' prefix, so "p:Receipts" becomes "Receipts". A child whose name matches no
                    ' case, such as a comment node named "#comment", is skipped without error.
                    Select Case XmlNode.Name.Replace(strVar, "")
                        ' Most children of this group are leaf amounts copied straight into one
                        ' text box each. OthersInc, TaxAccumulatedBalRecPF, OthersGrossDtls,
                        ' PTIOthersGrossDtls, IncChargblSplRateOS and Deductions are containers,
                        ' and each is handled by its own nested loop.
                        Case "IncOthThanOwnRaceHorse"

                            Dim ChildCtr As Integer
                            Dim RwCnt1 As Integer

                            Dim HasChildNodes As XmlNode
                            If XmlNode.HasChildNodes = True Then
                                RwCnt1 = XmlNode.ChildNodes.Count - 1
                                For ChildCtr = 0 To RwCnt1
                                    HasChildNodes = XmlNode.ChildNodes(ChildCtr)

                                    If HasChildNodes IsNot Nothing Then

                                        Select Case HasChildNodes.Name.Replace(strVar, "")
                                            Case "GrossIncChrgblTaxAtAppRate"
                                                ' On a leaf element, InnerText is just its value. On
                                                ' an element with nested elements, it is all their
                                                ' text joined together, so only leaf elements should
                                                ' map to text boxes.
                                                txtOtherGrossIncome.Text = HasChildNodes.InnerText


                                            Case "DividendGross"
                                                txtDividendsIncome.Text = HasChildNodes.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = HasChildNodes.InnerText
                                            Case "IntrstFrmSavingBank"
                                                txtOSbnksaving.Text = HasChildNodes.InnerText
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = HasChildNodes.InnerText

                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = HasChildNodes.InnerText
                                            Case "NatofPassThrghIncome"
                                                txtOSPassInc.Text = HasChildNodes.InnerText
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = HasChildNodes.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = HasChildNodes.InnerText
                                            Case "Tot562x"
                                                txtTot562x.Text = HasChildNodes.InnerText
                                            Case "Aggrtvaluewithoutcons562x"
                                                txtOSaggrtvaluewithoutcons562x.Text = HasChildNodes.InnerText
                                            Case "Immovpropwithoutcons562x"
                                                txtimmovpropwithoutcons562x.Text = HasChildNodes.InnerText
                                            Case "Immovpropinadeqcons562x"
                                                txtimmovpropinadeqcons562x.Text = HasChildNodes.InnerText
                                            Case "Anyotherpropwithoutcons562x"
                                                txtanyotherpropwithoutcons562x.Text = HasChildNodes.InnerText
                                            Case "Anyotherpropinadeqcons562x"
                                                txtanyotherpropinadeqcons562x.Text = HasChildNodes.InnerText
                                            Case "FamilyPension"
                                                txtFamilyPension.Text = HasChildNodes.InnerText
                                            Case "AnyOtherIncome"
                                                txtOSOthers.Text = HasChildNodes.InnerText
                                            Case "OthersInc"

                                                ' Each child of OthersInc is one row of the
                                                ' sprOSOther grid: the nature of income goes in
                                                ' column 0 and the amount in column 1. GrpRowCnt
                                                ' rises in step with gr, so the row index equals the
                                                ' child's position, starting at row 0 and
                                                ' overwriting what is there.
                                                Dim GrpRowCnt As Short = 0
                                                Dim GrpRowCount As Short = CShort(HasChildNodes.ChildNodes.Count - 1)
                                                Dim gr As Short
                                                For gr = 0 To GrpRowCount

                                                    ' This keeps a spare row below the one being
                                                    ' written. When the index reaches the last row, the
                                                    ' grid grows by one before any cell is set. Example:
                                                    ' with RowCount 3, writing row 2 passes the test 2
                                                    ' >= 2, so RowCount becomes 4.
                                                    If GrpRowCnt >= sprOSOther_Sheet1.RowCount - 1 Then
                                                        sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
                                                    End If

                                                    ' CShort throws an OverflowException if a group has
                                                    ' more than 32768 children. An empty row element
                                                    ' gives -1, so no cell is written, but its row index
                                                    ' is still used up by the increment below.
                                                    Dim GrpChildRwCnt As Short = CShort(HasChildNodes.ChildNodes(GrpRowCnt).ChildNodes.Count - 1)
                                                    Dim sr As Short

                                                    Dim GrpChildNodeName As String
                                                    For sr = 0 To GrpChildRwCnt
                                                        GrpChildNodeName = HasChildNodes.ChildNodes.Item(GrpRowCnt).ChildNodes.Item(sr).Name.Replace(strVar, "")
                                                        Select Case GrpChildNodeName
                                                            Case "OthNatOfInc"

                                                                ' The nature goes through Value while the amount
                                                                ' goes through Text. Only a child named exactly
                                                                ' OthNatOfInc or OthAmount (after the prefix is
                                                                ' removed) is written.
                                                                sprOSOther_Sheet1.Cells(GrpRowCnt, 0).Value = HasChildNodes.ChildNodes(GrpRowCnt).ChildNodes(sr).InnerText


                                                            Case "OthAmount"
                                                                sprOSOther_Sheet1.Cells(GrpRowCnt, 1).Text = HasChildNodes.ChildNodes(GrpRowCnt).ChildNodes(sr).InnerText
                                                        End Select

                                                    Next
                                                    GrpRowCnt += 1

                                                Next


                                            Case "IncChargeableSpecialRates"
                                                txtOSTotSI.Text = HasChildNodes.InnerText
                                            Case "LtryPzzlChrgblUs115BB"
                                                txtWinningFromLotteries.Text = HasChildNodes.InnerText
                                            Case "IncChrgblUs115BBE"
                                                txtOSTot115BBE.Text = HasChildNodes.InnerText
                                            Case "CashCreditsUs68"
                                                txtOS68.Text = HasChildNodes.InnerText
                                            Case "UnExplndInvstmntsUs69"
                                                txtOS69.Text = HasChildNodes.InnerText
                                            Case "UnExplndMoneyUs69A"
                                                txtOS69A.Text = HasChildNodes.InnerText
                                            Case "UnDsclsdInvstmntsUs69B"
                                                txtOS69B.Text = HasChildNodes.InnerText
                                            Case "UnExplndExpndtrUs69C"
                                                txtOS69C.Text = HasChildNodes.InnerText
                                            Case "AmtBrwdRepaidOnHundiUs69D"
                                                txtOS69D.Text = HasChildNodes.InnerText
                                            Case "TaxAccumulatedBalRecPF"

                                                ' These values go into three single text boxes
                                                ' (assessment year, income benefit, tax benefit),
                                                ' not a grid. So only one set of values can be
                                                ' shown, and a later write to the same box replaces
                                                ' an earlier one.
                                                Dim TaxAccCount As Short = 0
                                                Dim TaxCount As Short = CShort(HasChildNodes.ChildNodes.Count - 1)
                                                Dim TC As Short
                                                For TC = 0 To TaxCount

                                                    Dim TaxChild As Short = CShort(HasChildNodes.ChildNodes(TaxAccCount).ChildNodes.Count - 1)
                                                    Dim TCC As Short
                                                    Dim TaxAccNodeName As String

                                                    For TCC = 0 To TaxChild

                                                        TaxAccNodeName = HasChildNodes.ChildNodes.Item(TaxAccCount).ChildNodes.Item(TCC).Name.Replace(strVar, "")
                                                        Select Case TaxAccNodeName
                                                            Case "AssessmentYear"
                                                                txtOSPFAY.Text = HasChildNodes.ChildNodes(TaxAccCount).ChildNodes(TCC).InnerText
                                                            Case "IncomeBenefit"
                                                                txtOSPFIncome.Text = HasChildNodes.ChildNodes(TaxAccCount).ChildNodes(TCC).InnerText
                                                            Case "TaxBenefit"
                                                                txtOSPFTax.Text = HasChildNodes.ChildNodes(TaxAccCount).ChildNodes(TCC).InnerText
                                                        End Select
                                                    Next


                                                Next


                                            Case "OthersGross"
                                                txtIncChrgAtSpecialRate.Text = HasChildNodes.InnerText
                                            Case "OthersGrossDtls"
                                                Dim Gr1 As Short
                                                Dim Gr1Ctr As Short
                                                ' The target row is the sheet's count of non-empty
                                                ' rows. This is the next free row only if the filled
                                                ' rows are contiguous from the top: with two filled
                                                ' rows, this element is written to row 2. A negative
                                                ' count is clamped to row 0.
                                                Gr1 = CShort(sprOSSI_Sheet1.NonEmptyRowCount)
                                                If Gr1 < 0 Then
                                                    Gr1 = 0
                                                End If
                                                ' The sheet grows before the cells are written, so
                                                ' that Cells(Gr1, ...) is inside the sheet and a
                                                ' spare row stays below it. This uses the same
                                                ' one-row growth rule as the OthersInc grid.
                                                If Gr1 >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
                                                End If
                                                ' Here the children are the fields of a single row,
                                                ' not separate rows. SourceDescription goes to
                                                ' column 0 through Value, and SourceAmount to column
                                                ' 1 through Text.
                                                For Gr1Ctr = 0 To CShort(HasChildNodes.ChildNodes.Count - 1)

                                                    Dim Gr1ChildNodeName As String
                                                    Gr1ChildNodeName = HasChildNodes.ChildNodes.Item(Gr1Ctr).Name.Replace(strVar, "")
                                                    Select Case Gr1ChildNodeName
                                                        Case "SourceDescription"
                                                            sprOSSI_Sheet1.Cells(Gr1, 0).Value = HasChildNodes.ChildNodes(Gr1Ctr).InnerText

                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(Gr1, 1).Text = HasChildNodes.ChildNodes(Gr1Ctr).InnerText
                                                    End Select
                                                Next

                                            Case "PassThrIncOSChrgblSplRate"
                                                txtOS_SI_PassIncome.Text = HasChildNodes.InnerText
                                            Case "PTIOthersGrossDtls"

                                                Dim Gr19 As Short
                                                Dim Gr1OCtr As Short
                                                ' Pass-through details share the sprOSSI sheet and
                                                ' row rule with OthersGrossDtls. Both kinds of row
                                                ' are therefore appended to one list in document
                                                ' order, after any rows already filled.
                                                Gr19 = CShort(sprOSSI_Sheet1.NonEmptyRowCount)
                                                If Gr19 < 0 Then
                                                    Gr19 = 0
                                                End If
                                                If Gr19 >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
                                                End If
                                                For Gr1OCtr = 0 To CShort(HasChildNodes.ChildNodes.Count - 1)
                                                    Dim sname As String = HasChildNodes.ChildNodes(Gr1OCtr).Name.Replace(strVar, "")
                                                    Select Case sname
                                                        Case "SourceDescription"
                                                            sprOSSI_Sheet1.Cells(Gr19, 0).Value = HasChildNodes.ChildNodes(Gr1OCtr).InnerText

                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(Gr19, 1).Text = HasChildNodes.ChildNodes(Gr1OCtr).InnerText
                                                    End Select
                                                Next

                                                '***************************** Other Items IncomeFrmOtherSources ************************

                                            Case "IncChargblSplRateOS"

                                                ' The total amount goes to txtDTAA. The NRIOsDTAA
                                                ' child holds one element per treaty row, and those
                                                ' rows fill the sprOS2 grid.
                                                If HasChildNodes.HasChildNodes = True Then

                                                    Dim Count11 As Short
                                                    Dim OthRwCnt As Short = CShort(HasChildNodes.ChildNodes.Count - 1)

                                                    For Count11 = 0 To OthRwCnt

                                                        Dim OthNode As String = HasChildNodes.ChildNodes(Count11).Name.Replace(strVar, "")

                                                        Select Case OthNode

                                                            Case "TotalAmtTaxUsDTAASchOs"
                                                                txtDTAA.Text = HasChildNodes.ChildNodes(Count11).InnerText
                                                            Case "NRIOsDTAA"

                                                                If HasChildNodes.ChildNodes(Count11).HasChildNodes = True Then

                                                                    Dim GC As Short


                                                                    Dim GcRwCnt As Short = CShort(HasChildNodes.ChildNodes(Count11).ChildNodes.Count - 1)
                                                                    For GC = 0 To GcRwCnt
                                                                        ' GC is both the child position and the row index in
                                                                        ' sprOS2, starting at row 0. The grid grows by one
                                                                        ' row when GC reaches the last row, which keeps one
                                                                        ' spare row as in the other grids.
                                                                        If GC >= sprOS2_Sheet1.RowCount - 1 Then
                                                                            sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
                                                                        End If
                                                                        Dim GCNode As XmlNode
                                                                        GCNode = HasChildNodes.ChildNodes(Count11).ChildNodes(GC)

                                                                        ' Fields inside a row are matched by name, so their
                                                                        ' order in the XML does not matter. A field that is
                                                                        ' absent leaves its cell as it was.
                                                                        Dim sCGcRowCount As Integer = GCNode.ChildNodes.Count - 1
                                                                        Dim scgc As Integer
                                                                        Dim GcChildNodeName As String
                                                                        For scgc = 0 To sCGcRowCount
                                                                            GcChildNodeName = GCNode.ChildNodes(scgc).Name.Replace(strVar, "")
                                                                            Select Case GcChildNodeName
                                                                                Case "DTAAamt"
                                                                                    ' IIf evaluates both of its arguments. Because scgc
                                                                                    ' stays within Count, the child exists and its
                                                                                    ' InnerText is what gets shown. Columns 0 to 9 hold,
                                                                                    ' in order: amount, nature of income, country name,
                                                                                    ' country code, article, treaty rate, certificate
                                                                                    ' flag, item, rate per the Act, and applicable rate.
                                                                                    sprOS2_Sheet1.Cells(GC, 0).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "NatureOfIncome"
                                                                                    sprOS2_Sheet1.Cells(GC, 1).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "CountryName"
                                                                                    sprOS2_Sheet1.Cells(GC, 2).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "CountryCode"
                                                                                    sprOS2_Sheet1.Cells(GC, 3).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "DTAAarticle"
                                                                                    sprOS2_Sheet1.Cells(GC, 4).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "RateAsPerTreaty"
                                                                                    sprOS2_Sheet1.Cells(GC, 5).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "TaxRescertifiedFlag"
                                                                                    ' Only the text "Y" shows "Yes". Any other text,
                                                                                    ' including an empty element, shows "No", and a row
                                                                                    ' with no flag element keeps its old cell text.
                                                                                    If GCNode.ChildNodes(scgc).InnerText = "Y" Then
                                                                                        sprOS2_Sheet1.Cells(GC, 6).Text = "Yes"
                                                                                    Else
                                                                                        sprOS2_Sheet1.Cells(GC, 6).Text = "No"
                                                                                    End If
                                                                                Case "ItemNoincl"
                                                                                    ' The item number is set through Value, like the
                                                                                    ' nature column of the OthersInc grid, and not
                                                                                    ' through Text like the other columns of this row.
                                                                                    sprOS2_Sheet1.Cells(GC, 7).Value = GCNode.ChildNodes(scgc).InnerText

                                                                                Case "RateAsPerITAct"
                                                                                    sprOS2_Sheet1.Cells(GC, 8).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                                Case "ApplicableRate"
                                                                                    sprOS2_Sheet1.Cells(GC, 9).Text = IIf(GCNode.ChildNodes(scgc) Is Nothing, "", GCNode.ChildNodes(scgc).InnerText)
                                                                            End Select
                                                                        Next


                                                                    Next

                                                                End If

                                                        End Select

                                                    Next
                                                End If

                                            Case "Deductions"
                                                ' These four deduction fields are matched by name.
                                                ' The "0" fallback applies only when the child is
                                                ' Nothing, which cannot happen inside the loop
                                                ' bounds, so an empty element yields an empty text
                                                ' box, not "0".
                                                If HasChildNodes.HasChildNodes = True Then
                                                    Dim ExpCount As Integer
                                                    Dim NodeCount As Integer
                                                    NodeCount = HasChildNodes.ChildNodes.Count - 1
                                                    For ExpCount = 0 To NodeCount
                                                        Select Case HasChildNodes.ChildNodes(ExpCount).Name.Replace(strVar, "")
                                                            Case "Expenses"
                                                                txtExpensesSec57.Text = IIf(HasChildNodes.ChildNodes(ExpCount) Is Nothing, "0", HasChildNodes.ChildNodes(ExpCount).InnerText)
                                                            Case "DeductionUs57iia"
                                                                txtDeductionUs57iia.Text = IIf(HasChildNodes.ChildNodes(ExpCount) Is Nothing, "0", HasChildNodes.ChildNodes(ExpCount).InnerText)
                                                            Case "Depreciation"
                                                                txtDepreciationSec57.Text = IIf(HasChildNodes.ChildNodes(ExpCount) Is Nothing, "0", HasChildNodes.ChildNodes(ExpCount).InnerText)
                                                            Case "TotDeductions"
                                                                txtTotalSec57.Text = IIf(HasChildNodes.ChildNodes(ExpCount) Is Nothing, "0", HasChildNodes.ChildNodes(ExpCount).InnerText)

                                                        End Select
                                                    Next
                                                End If

                                            ' The names AmtNotDeductibleUs58 and
                                            ' ProfitChargTaxUs59 also appear under
                                            ' IncFromOwnHorse. Because dispatch depends on the
                                            ' parent group, those values go to different text
                                            ' boxes.
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58.Text = HasChildNodes.InnerText
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = HasChildNodes.InnerText
                                            Case "BalanceNoRaceHorse"
                                                ' The balance for non-race-horse income comes
                                                ' directly from the XML and is not computed from the
                                                ' fields above.
                                                txtIncomeFrmOthSrc.Text = HasChildNodes.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "TotOthSrcNoRaceHorse"
                            ' Val reads the leading numeric part of the text: "1500" gives 1500,
                            ' "12abc" gives 12 and "" gives 0. The resulting Double is turned back
                            ' into a string for Text. ChildNodes(0) is the element's text node, so
                            ' an element with no content has no first child and throws a
                            ' NullReferenceException.
                            txtOtherIncomeOthSource.Text = Val(XmlNode.ChildNodes(0).InnerText)


                        '************************** Other Items IncomeFrmOtherSources  ***************************


                        Case "IncFromOwnHorse"
                            Dim ChildCtr As Integer
                            Dim RwCnt As Integer

                            Dim HasChildNodes As XmlNode
                            ' This handles the race-horse part: five scalar fields, each matched
                            ' by name. The 0 fallback in IIf is never taken, because the null
                            ' check just above already excludes Nothing.
                            If XmlNode.HasChildNodes = True Then
                                RwCnt = XmlNode.ChildNodes.Count - 1
                                For ChildCtr = 0 To RwCnt
                                    HasChildNodes = XmlNode.ChildNodes(ChildCtr)

                                    If HasChildNodes IsNot Nothing Then

                                        Select Case HasChildNodes.Name.Replace(strVar, "")
                                            Case "Receipts"
                                                txtReceiptRaceHorse.Text = IIf(HasChildNodes Is Nothing, 0, HasChildNodes.InnerText)
                                            Case "DeductSec57"
                                                txtDeductionSec57RaceHorse.Text = IIf(HasChildNodes Is Nothing, 0, HasChildNodes.InnerText)
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58RaceHor.Text = IIf(HasChildNodes Is Nothing, 0, HasChildNodes.InnerText)
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59RaceHor.Text = IIf(HasChildNodes Is Nothing, 0, HasChildNodes.InnerText)
                                            Case "BalanceOwnRaceHorse"
                                                txtBalanceRaceHorseIncome.Text = IIf(HasChildNodes Is Nothing, 0, HasChildNodes.InnerText)

                                        End Select
                                    End If
                                Next

                            End If

                        Case "DividendIncUs115BBDA"

                            Dim inc115bbda As Integer
                            Dim rowcount115bbda As Integer
                            If XmlNode.HasChildNodes = True Then
                                ' Only the first child of DividendIncUs115BBDA is read. Its first
                                ' five children fill columns 1 to 5 of row 0 of sprOSAccruDtls by
                                ' position, not by name, so their order in the XML must match the
                                ' column order. With fewer than five children, ChildNodes(n)
                                ' returns Nothing and the InnerText call throws. Column 0 is never
                                ' written.
                                Dim Sec115bbda As XmlNode = XmlNode.ChildNodes(0)
                                rowcount115bbda = Sec115bbda.ChildNodes.Count - 1
                                For inc115bbda = 0 To rowcount115bbda
                                    sprOSAccruDtls_Sheet1.Cells(0, 1).Text = Sec115bbda.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 2).Text = Sec115bbda.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 3).Text = Sec115bbda.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 4).Text = Sec115bbda.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 5).Text = Sec115bbda.ChildNodes(4).InnerText
                                Next
                            End If

                        Case "IncFrmLottery"


                            Dim inclottery As Integer
                            Dim rowcountlottery As Integer
                            If XmlNode.HasChildNodes = True Then
                                ' This follows the same positional rule as the dividend block but
                                ' writes to row 1 of sprOSAccruDtls. At least five children are
                                ' needed under the first child, in column order.
                                Dim Seclottery As XmlNode = XmlNode.ChildNodes(0)
                                rowcountlottery = Seclottery.ChildNodes.Count - 1
                                For inclottery = 0 To rowcountlottery
                                    sprOSAccruDtls_Sheet1.Cells(1, 1).Text = Seclottery.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 2).Text = Seclottery.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 3).Text = Seclottery.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 4).Text = Seclottery.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 5).Text = Seclottery.ChildNodes(4).InnerText
                                Next

                            End If

                    End Select
                End If

            Next

        End If


    End Sub

End Class
