' Fills the form's section 35 deduction grid and its other-sources text boxes and grids from an
' XML return document. The single import method makes two passes: first over the ScheduleESR
' element, then over the ScheduleOS element. In each pass it strips the caller's prefix from child
' element names and dispatches on the bare name with Select Case. Scalar values go straight into
' text boxes, and repeating groups become rows in spreadsheet-style grids. Errors never abort the
' import, because the method runs under On Error Resume Next, so a malformed element skips only
' the statement that failed.
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports DigitalSignatureUtility
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox


Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Import from XML"
    ''' <summary>
    ''' Copies values from XmlDoc into this form's controls. The nsmgr argument must resolve
    ''' whatever namespace prefix strVar carries. strVar is prepended to each schedule name in the
    ''' XPath query and removed from every child name before matching, so names such as
    ''' "DeductionUs35" are compared without it. Neither ByRef argument is reassigned, so the
    ''' caller's objects are only read.
    ''' </summary>
    Private Sub ImportScheduleESR_OS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, any runtime error moves on to the following statement. An error can
        ' come from a missing child, an index past the end of a node list, or a text value a
        ' control rejects. When that happens, only the failing assignment is lost and the rest of
        ' the document is still imported.
        On Error Resume Next
        Dim node, node1 As XmlNode
        Dim nodeAmt As XmlNode
        Dim i, j As Integer
        Dim fparent As Integer
        Dim intDed As Integer
        Dim NodeName As String
        Dim k As Integer
        ' The "//" axis searches the whole document, and SelectSingleNode returns just the first
        ' match. A second ScheduleESR element would therefore be ignored.
        node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        If Not node Is Nothing Then
            If node.HasChildNodes Then
                For i = 0 To node.ChildNodes.Count - 1
                    node1 = node.ChildNodes(i)
                    If Not node1 Is Nothing Then
                        ' DeductionUs35 is the only ScheduleESR child acted on. Every other child
                        ' name falls through the Select Case and is skipped.
                        Select Case (node1.Name.Replace(strVar, ""))
                            Case "DeductionUs35"
                                If node1.HasChildNodes Then
                                    For j = 0 To node1.ChildNodes.Count - 1
                                        ' Each section 35 element chooses a fixed row of
                                        ' sprDeduction35. For example, Section35_2AB selects row 6
                                        ' and TotUs35 selects row 9, so the grid needs at least
                                        ' ten rows for every section to land.
                                        Select Case (node1.ChildNodes(j).Name.Replace(strVar, ""))
                                            Case "Section35_1_i"
                                                intDed = 0
                                            Case "Section35_1_ii"
                                                intDed = 1
                                            Case "Section35_1_iia"
                                                intDed = 2
                                            Case "Section35_1_iii"
                                                intDed = 3
                                            Case "Section35_1_iv"
                                                intDed = 4
                                            Case "Section35_2AA"
                                                intDed = 5
                                            Case "Section35_2AB"
                                                intDed = 6
                                            Case "Section35_CCC"
                                                intDed = 7
                                            Case "Section35_CCD"
                                                intDed = 8
                                            Case "TotUs35"
                                                intDed = 9
                                        End Select
                                        ' The three amounts do not sit directly under the section
                                        ' element. They are children of that element's first child
                                        ' node, which is why the amount loop walks nodeAmt instead
                                        ' of the section node itself.
                                        nodeAmt = node1.ChildNodes(j).ChildNodes(0)

                                        ' Amount names pick the column within the chosen row.
                                        ' AmtDebPL goes to column 1, AmtUs35Allowable to column 2
                                        ' and ExcessAmtOverDebPL to column 3. Column 0 is never
                                        ' written here, and text is copied unchanged.
                                        For k = 0 To nodeAmt.ChildNodes.Count - 1
                                            Select Case nodeAmt.ChildNodes(k).Name.Replace(strVar, "")
                                                Case "AmtDebPL"
                                                    ' Example: a Section35_2AB element whose inner node
                                                    ' holds AmtDebPL 5000 puts the text "5000" into cell
                                                    ' (6, 1).
                                                    sprDeduction35_Sheet1.Cells(intDed, 1).Text = nodeAmt.ChildNodes(k).InnerText

                                                Case "AmtUs35Allowable"
                                                    sprDeduction35_Sheet1.Cells(intDed, 2).Text = nodeAmt.ChildNodes(k).InnerText

                                                Case "ExcessAmtOverDebPL"
                                                    sprDeduction35_Sheet1.Cells(intDed, 3).Text = nodeAmt.ChildNodes(k).InnerText

                                            End Select
                                        Next
                                    Next

                                End If
                        End Select
                    End If
                Next
            End If
        End If
        fparent = 0
        intDed = 0
        ' ScheduleOS is located the same way as ScheduleESR. If it is absent, the method returns
        ' here with the ESR values already placed, so the two schedules can be imported
        ' independently.
        node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes Then
            ' COU is read once before the loop, and child nodes are only read, never added or
            ' removed, so the bound stays valid.
            Dim COU As Integer = node.ChildNodes.Count - 1
            For i = 0 To COU
                node1 = node.ChildNodes(i)
                If Not node1 Is Nothing Then
                    ' Stripping strVar once here lets the Select Case below compare plain element
                    ' names for every top-level ScheduleOS child.
                    NodeName = node1.Name.Replace(strVar, "")
                    Select Case NodeName
                        ' This group holds ordinary other-sources income. Most of its children are
                        ' single values copied as raw text into one text box each. The rest are
                        ' nested groups that fill grids or several boxes at once.
                        Case "IncOthThanOwnRaceHorse"
                            If node1.HasChildNodes Then
                                For j = 0 To node1.ChildNodes.Count - 1
                                    If Not node1.ChildNodes(j) Is Nothing Then
                                        Select Case (node1.ChildNodes(j).Name.Replace(strVar, ""))
                                            Case "GrossIncChrgblTaxAtAppRate"
                                                ' Values are assigned as InnerText strings with no
                                                ' numeric parsing. Whatever formatting the XML
                                                ' carries appears in the box exactly as written.
                                                txtOtherGrossIncome.Text = node1.ChildNodes(j).InnerText
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = node1.ChildNodes(j).InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = node1.ChildNodes(j).InnerText
                                            Case "IntrstFrmSavingBank"
                                                txtOSbnksaving.Text = node1.ChildNodes(j).InnerText
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = node1.ChildNodes(j).InnerText
                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = node1.ChildNodes(j).InnerText
                                            Case "NatofPassThrghIncome"
                                                txtOSPassInc.Text = node1.ChildNodes(j).InnerText
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = node1.ChildNodes(j).InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = node1.ChildNodes(j).InnerText
                                            Case "Tot562x"
                                                txtTot562x.Text = node1.ChildNodes(j).InnerText
                                            Case "Aggrtvaluewithoutcons562x"
                                                txtOSaggrtvaluewithoutcons562x.Text = node1.ChildNodes(j).InnerText
                                            Case "Immovpropwithoutcons562x"
                                                txtimmovpropwithoutcons562x.Text = node1.ChildNodes(j).InnerText
                                            Case "Immovpropinadeqcons562x"
                                                txtimmovpropinadeqcons562x.Text = node1.ChildNodes(j).InnerText
                                            Case "Anyotherpropwithoutcons562x"
                                                txtanyotherpropwithoutcons562x.Text = node1.ChildNodes(j).InnerText
                                            Case "Anyotherpropinadeqcons562x"
                                                txtanyotherpropinadeqcons562x.Text = node1.ChildNodes(j).InnerText
                                            Case "FamilyPension"
                                                txtFamilyPension.Text = node1.ChildNodes(j).InnerText
                                            Case "AnyOtherIncome"
                                                txtOSOthers.Text = node1.ChildNodes(j).InnerText
                                            Case "OthersInc"
                                                ' Each child of OthersInc becomes one row of
                                                ' sprOSOther, starting at row 0. fparent1 advances
                                                ' in step with intP, so the Nth child fills row N
                                                ' and any rows already in the grid are overwritten
                                                ' from the top.
                                                Dim fparent1 As Short
                                                Dim intP As Short
                                                fparent1 = 0
                                                For intP = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                    ' The grid grows by one row whenever the row about
                                                    ' to be filled is its last row or beyond. This keeps
                                                    ' a spare empty row below the data. Example: with
                                                    ' RowCount 3, rows 0 and 1 fill without change; at
                                                    ' fparent1 = 2 the test 2 >= 2 holds and RowCount
                                                    ' becomes 4 before row 2 is written.
                                                    If fparent1 >= sprOSOther_Sheet1.RowCount - 1 Then
                                                        sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
                                                    End If
                                                    Dim lonp As Short
                                                    For lonp = 0 To node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes.Count - 1
                                                        Select Case node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).Name.Replace(strVar, "")
                                                            Case "OthNatOfInc"
                                                                ' The nature of income is stored through Value and
                                                                ' the amount through Text, so the first column keeps
                                                                ' the raw string as the cell's value.
                                                                sprOSOther_Sheet1.Cells(fparent1, 0).Value = node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).InnerText
                                                            Case "OthAmount"
                                                                sprOSOther_Sheet1.Cells(fparent1, 1).Text = node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).InnerText
                                                        End Select
                                                    Next lonp
                                                    fparent1 = fparent1 + 1
                                                Next intP
                                            Case "IncChargeableSpecialRates"
                                                txtOSTotSI.Text = node1.ChildNodes(j).InnerText
                                            Case "LtryPzzlChrgblUs115BB"
                                                txtWinningFromLotteries.Text = node1.ChildNodes(j).InnerText
                                            Case "IncChrgblUs115BBE"
                                                txtOSTot115BBE.Text = node1.ChildNodes(j).InnerText
                                            Case "CashCreditsUs68"
                                                txtOS68.Text = node1.ChildNodes(j).InnerText
                                            Case "UnExplndInvstmntsUs69"
                                                txtOS69.Text = node1.ChildNodes(j).InnerText
                                            Case "UnExplndMoneyUs69A"
                                                txtOS69A.Text = node1.ChildNodes(j).InnerText
                                            Case "UnDsclsdInvstmntsUs69B"
                                                txtOS69B.Text = node1.ChildNodes(j).InnerText
                                            Case "UnExplndExpndtrUs69C"
                                                txtOS69C.Text = node1.ChildNodes(j).InnerText
                                            Case "AmtBrwdRepaidOnHundiUs69D"
                                                txtOS69D.Text = node1.ChildNodes(j).InnerText
                                            ' The AssessmentYear, IncomeBenefit and TaxBenefit
                                            ' fields under this group are copied into the three PF
                                            ' text boxes.
                                            Case "TaxAccumulatedBalRecPF"
                                                Dim fparent1 As Short
                                                Dim intP As Short
                                                fparent1 = 0
                                                For intP = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim lonp As Short
                                                    For lonp = 0 To node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes.Count - 1
                                                        Select Case node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).Name.Replace(strVar, "")
                                                            Case "AssessmentYear"
                                                                txtOSPFAY.Text = node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).InnerText
                                                            Case "IncomeBenefit"
                                                                txtOSPFIncome.Text = node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).InnerText
                                                            Case "TaxBenefit"
                                                                txtOSPFTax.Text = node1.ChildNodes(j).ChildNodes(fparent1).ChildNodes(lonp).InnerText
                                                        End Select
                                                    Next lonp
                                                Next intP
                                            Case "OthersGross"
                                                txtIncChrgAtSpecialRate.Text = node1.ChildNodes(j).InnerText
                                            ' Each OthersGrossDtls element adds one row to sprOSSI
                                            ' after the rows that already hold data, rather than
                                            ' starting at row 0. NonEmptyRowCount is taken as the
                                            ' next free row index and clamped so it is never
                                            ' negative.
                                            Case "OthersGrossDtls"
                                                Dim intP As Short
                                                intP = sprOSSI_Sheet1.NonEmptyRowCount
                                                If intP < 0 Then intP = 0
                                                ' The same growth rule as the OthersInc grid
                                                ' applies. Example: with two filled rows and
                                                ' RowCount 3, intP is 2, which meets 2 >= 2, so
                                                ' RowCount rises to 4 and the new source lands in
                                                ' row 2.
                                                If intP >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
                                                End If
                                                Dim lonp As Short
                                                For lonp = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case node1.ChildNodes(j).ChildNodes(lonp).Name.Replace(strVar, "")
                                                        Case "SourceDescription"
                                                            ' SourceDescription goes into column 0 through Value
                                                            ' and SourceAmount into column 1 through Text. Each
                                                            ' element supplies exactly one row of the grid.
                                                            sprOSSI_Sheet1.Cells(intP, 0).Value = node1.ChildNodes(j).ChildNodes(lonp).InnerText
                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(intP, 1).Text = node1.ChildNodes(j).ChildNodes(lonp).InnerText
                                                    End Select
                                                Next
                                            Case "PassThrIncOSChrgblSplRate"
                                                txtOS_SI_PassIncome.Text = node1.ChildNodes(j).InnerText
                                            ' Pass-through special-rate sources use the same
                                            ' append logic and the same sprOSSI grid. Rows from
                                            ' OthersGrossDtls and PTIOthersGrossDtls therefore
                                            ' appear together, in document order, with nothing
                                            ' marking which element produced each row.
                                            Case "PTIOthersGrossDtls"
                                                Dim intP As Short
                                                intP = sprOSSI_Sheet1.NonEmptyRowCount
                                                If intP < 0 Then intP = 0
                                                If intP >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
                                                End If
                                                Dim lonp As Short
                                                For lonp = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case node1.ChildNodes(j).ChildNodes(lonp).Name.Replace(strVar, "")
                                                        Case "SourceDescription"
                                                            sprOSSI_Sheet1.Cells(intP, 0).Value = node1.ChildNodes(j).ChildNodes(lonp).InnerText
                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(intP, 1).Text = node1.ChildNodes(j).ChildNodes(lonp).InnerText
                                                    End Select
                                                Next
                                            ' This group carries the DTAA total, copied to
                                            ' txtDTAA, and a list of per-treaty entries under
                                            ' NRIOsDTAA. Each entry becomes one row of sprOS2.
                                            Case "IncChargblSplRateOS"
                                                If node1.ChildNodes(j).HasChildNodes Then
                                                    Dim lonp As Short
                                                    For lonp = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case node1.ChildNodes(j).ChildNodes(lonp).Name.Replace(strVar, "")
                                                            Case "TotalAmtTaxUsDTAASchOs"
                                                                txtDTAA.Text = node1.ChildNodes(j).ChildNodes(lonp).InnerText
                                                            Case "NRIOsDTAA"
                                                                If node1.ChildNodes(j).ChildNodes(lonp).HasChildNodes Then
                                                                    Dim i1 As Short
                                                                    For i1 = 0 To node1.ChildNodes(j).ChildNodes(lonp).ChildNodes.Count - 1
                                                                        ' Rows are indexed directly by the entry's position
                                                                        ' i1, starting at row 0. The grid grows by one row
                                                                        ' when that position reaches its last row, keeping
                                                                        ' one spare row below the entries.
                                                                        If i1 >= sprOS2_Sheet1.RowCount - 1 Then
                                                                            sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
                                                                        End If
                                                                        Dim j1 As Integer
                                                                        Dim nodeDtaa As XmlNode
                                                                        nodeDtaa = node1.ChildNodes(j).ChildNodes(lonp).ChildNodes(i1)
                                                                        For j1 = 0 To nodeDtaa.ChildNodes.Count - 1
                                                                            ' Field names map to fixed columns 0 through 9, from
                                                                            ' DTAAamt in column 0 to ApplicableRate in column 9.
                                                                            ' Fields that are absent leave their cells as they
                                                                            ' were.
                                                                            Select Case nodeDtaa.ChildNodes(j1).Name.Replace(strVar, "")
                                                                                Case "DTAAamt"
                                                                                    sprOS2_Sheet1.Cells(i1, 0).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "NatureOfIncome"
                                                                                    sprOS2_Sheet1.Cells(i1, 1).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "CountryName"
                                                                                    sprOS2_Sheet1.Cells(i1, 2).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "CountryCode"
                                                                                    sprOS2_Sheet1.Cells(i1, 3).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "DTAAarticle"
                                                                                    sprOS2_Sheet1.Cells(i1, 4).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "RateAsPerTreaty"
                                                                                    sprOS2_Sheet1.Cells(i1, 5).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "TaxRescertifiedFlag"
                                                                                    ' The certificate flag is translated for display.
                                                                                    ' Only the exact text "Y" shows as "Yes"; any other
                                                                                    ' value, including an empty one, shows as "No".
                                                                                    sprOS2_Sheet1.Cells(i1, 6).Text = IIf(nodeDtaa.ChildNodes(j1).InnerText = "Y", "Yes", "No")
                                                                                Case "ItemNoincl"
                                                                                    ' ItemNoincl is set through Value, unlike the other
                                                                                    ' treaty columns. The cell therefore holds the raw
                                                                                    ' string as its value instead of display text.
                                                                                    sprOS2_Sheet1.Cells(i1, 7).Value = nodeDtaa.ChildNodes(j1).InnerText
                                                                                Case "RateAsPerITAct"
                                                                                    sprOS2_Sheet1.Cells(i1, 8).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)
                                                                                Case "ApplicableRate"
                                                                                    sprOS2_Sheet1.Cells(i1, 9).Text = IIf(nodeDtaa.ChildNodes(j1) Is Nothing, "", nodeDtaa.ChildNodes(j1).InnerText)

                                                                            End Select
                                                                        Next j1
                                                                    Next i1
                                                                End If
                                                        End Select
                                                    Next lonp
                                                End If
                                            ' The section 57 deduction lines are copied into the
                                            ' four deduction text boxes. TotDeductions is taken as
                                            ' given from the XML and not recomputed from the other
                                            ' three lines.
                                            Case "Deductions"
                                                If node1.ChildNodes(j).HasChildNodes Then
                                                    Dim intD As Integer
                                                    For intD = 0 To node1.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case node1.ChildNodes(j).ChildNodes(intD).Name.Replace(strVar, "")
                                                            Case "Expenses"
                                                                Me.txtExpensesSec57.Text = IIf(node1.ChildNodes(j).ChildNodes(intD) Is Nothing, 0, node1.ChildNodes(j).ChildNodes(intD).InnerText)
                                                            Case "DeductionUs57iia"
                                                                Me.txtDeductionUs57iia.Text = node1.ChildNodes(j).ChildNodes(intD).InnerText
                                                            Case "Depreciation"
                                                                Me.txtDepreciationSec57.Text = IIf(node1.ChildNodes(j).ChildNodes(intD) Is Nothing, 0, node1.ChildNodes(j).ChildNodes(intD).InnerText)
                                                            Case "TotDeductions"
                                                                Me.txtTotalSec57.Text = IIf(node1.ChildNodes(j).ChildNodes(intD) Is Nothing, 0, node1.ChildNodes(j).ChildNodes(intD).InnerText)
                                                        End Select
                                                    Next intD
                                                End If
                                            ' The section 58 and 59 adjustments and the resulting
                                            ' balance follow the same pattern. Each is a raw
                                            ' InnerText copy into its own text box.
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58.Text = node1.ChildNodes(j).InnerText
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = node1.ChildNodes(j).InnerText
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = node1.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next j
                            End If
                        ' Only the first child's text is used. Val reads the leading numeric part
                        ' of a string and returns 0 when there is none, so "4500" yields 4500, an
                        ' empty element yields 0, and the number is then shown as text.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = Val(node1.ChildNodes(0).InnerText)
                        ' The race-horse figures come from direct children of IncFromOwnHorse.
                        ' Receipts, the section 57, 58 and 59 lines and the balance each fill
                        ' their own text box.
                        Case "IncFromOwnHorse"
                            For j = 0 To node1.ChildNodes.Count - 1
                                Select Case node1.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "Receipts"
                                        txtReceiptRaceHorse.Text = IIf(node1.ChildNodes(j) Is Nothing, 0, node1.ChildNodes(j).InnerText)
                                    Case "DeductSec57"
                                        txtDeductionSec57RaceHorse.Text = IIf(node1.ChildNodes(j) Is Nothing, 0, node1.ChildNodes(j).InnerText)
                                    Case "AmtNotDeductibleUs58"
                                        txtOSDed58RaceHor.Text = IIf(node1.ChildNodes(j) Is Nothing, 0, node1.ChildNodes(j).InnerText)
                                    Case "ProfitChargTaxUs59"
                                        txtOSDed59RaceHor.Text = IIf(node1.ChildNodes(j) Is Nothing, 0, node1.ChildNodes(j).InnerText)
                                    Case "BalanceOwnRaceHorse"
                                        txtBalanceRaceHorseIncome.Text = IIf(node1.ChildNodes(j) Is Nothing, 0, node1.ChildNodes(j).InnerText)
                                End Select
                            Next j
                        ' Accrual details for dividends fill row 0 of sprOSAccruDtls. Columns 1 to
                        ' 5 take the first five children of the first child node, by position
                        ' rather than by element name.
                        Case "DividendIncUs115BBDA"
                            If node1.HasChildNodes Then
                                Dim node2 As XmlNode
                                node2 = node1.ChildNodes(0)
                                For j = 0 To node2.ChildNodes.Count - 1
                                    ' None of these writes depend on j, so running the loop once
                                    ' per child gives the same result as a single pass. If fewer
                                    ' than five children exist, the missing position raises an
                                    ' error that Resume Next skips, leaving that cell unchanged.
                                    sprOSAccruDtls_Sheet1.Cells(0, 1).Text = node2.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 2).Text = node2.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 3).Text = node2.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 4).Text = node2.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 5).Text = node2.ChildNodes(4).InnerText
                                Next j
                            End If
                        ' Lottery accrual details use the same positional mapping as the dividend
                        ' group but fill row 1. The two groups therefore always occupy the first
                        ' two rows of sprOSAccruDtls.
                        Case "IncFrmLottery"
                            If node1.HasChildNodes Then
                                Dim node2 As XmlNode
                                node2 = node1.ChildNodes(0)
                                For j = 0 To node2.ChildNodes.Count - 1
                                    ' The cells are again filled strictly in child order, with
                                    ' columns 1 to 5 taking children 0 to 4. Reordering the
                                    ' children in the XML would shift values into different
                                    ' columns.
                                    sprOSAccruDtls_Sheet1.Cells(1, 1).Text = node2.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 2).Text = node2.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 3).Text = node2.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 4).Text = node2.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 5).Text = node2.ChildNodes(4).InnerText
                                Next j
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
