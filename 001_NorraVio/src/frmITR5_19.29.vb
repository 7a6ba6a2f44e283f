' Copies values from a loaded XML return document into this form's text boxes and FarPoint spread
' sheets. ImportScheduleESR_OS runs two passes: first the ScheduleESR element, whose section rows
' go into sprDeduction35_Sheet1, then the ScheduleOS element, whose many children fill text boxes
' and the sprOSOther, sprOSSI, sprOS2 and sprOSAccruDtls sheets. Both passes depend on the form
' members XmlDoc, nsmgr and strVar being set before the call. strVar is placed in front of each
' element name in the XPath queries and stripped from every node Name before matching, so the Case
' labels compare bare element names. Elements whose names match no Case are passed over.
Imports System.Xml
Imports System.Math
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports FarPoint.Win.Spread
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only reads the XML and writes into controls. It does no totals or validation, so every
    ''' displayed value is the raw InnerText of its element. Repeating the call writes the fixed-row
    ''' fields over themselves. The NonEmptyRowCount-based rows of sprOSSI_Sheet1 are placed
    ''' according to what that sheet already holds.
    ''' </summary>
    Private Sub ImportScheduleESR_OS()
        ' When any statement raises an error, execution moves to the next statement, so a missing
        ' or out-of-range child leaves its control unchanged and the import carries on.
        On Error Resume Next
        ' TOTCs_IncVI is the target row in sprDeduction35_Sheet1 for the section being read.
        Dim TOTCs_IncVI As Integer
        Dim TOTIAEx_IncVI As Integer
        Dim ScheduleCHIBuss_IncVI As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        Dim NChildBusE_IncVI As XmlNode

        ' If ScheduleESR is absent, nothing is written to the deduction sheet and the method goes
        ' straight on to ScheduleOS.
        If ScheduleCHIBuss_IncVI Is Nothing Then
        Else
            If ScheduleCHIBuss_IncVI.HasChildNodes Then
                For h As Integer = 0 To ScheduleCHIBuss_IncVI.ChildNodes.Count - 1
                    NChildBusE_IncVI = ScheduleCHIBuss_IncVI.ChildNodes(h)
                    If NChildBusE_IncVI IsNot Nothing Then

                        ' DeductionUs35 is the only child of ScheduleESR handled here.
                        Select Case NChildBusE_IncVI.Name.Replace(strVar, "")
                            Case "DeductionUs35"
                                If NChildBusE_IncVI.HasChildNodes Then
                                    For v As Integer = 0 To NChildBusE_IncVI.ChildNodes.Count - 1
                                        Dim DeductionS35_IncVI As XmlNode
                                        ' Maps each section element to a fixed sheet row. For
                                        ' example, Section35_2AB selects row 6 and TotUs35 selects
                                        ' row 9. An unlisted name keeps the row chosen for the
                                        ' previous element, or 0 before any match.
                                        Select Case NChildBusE_IncVI.ChildNodes(v).Name.Replace(strVar, "")
                                            Case "Section35_1_i"
                                                TOTCs_IncVI = 0
                                            Case "Section35_1_ii"
                                                TOTCs_IncVI = 1
                                            Case "Section35_1_iia"
                                                TOTCs_IncVI = 2
                                            Case "Section35_1_iii"
                                                TOTCs_IncVI = 3
                                            Case "Section35_1_iv"
                                                TOTCs_IncVI = 4
                                            Case "Section35_2AA"
                                                TOTCs_IncVI = 5
                                            Case "Section35_2AB"
                                                TOTCs_IncVI = 6
                                            Case "Section35_CCC"
                                                TOTCs_IncVI = 7
                                            Case "Section35_CCD"
                                                TOTCs_IncVI = 8
                                            Case "TotUs35"
                                                TOTCs_IncVI = 9
                                        End Select

                                        ' The amounts sit one level down, inside the first child
                                        ' of the section element, not directly under it.
                                        DeductionS35_IncVI = NChildBusE_IncVI.ChildNodes(v).ChildNodes(0)
                                        For j As Integer = 0 To DeductionS35_IncVI.ChildNodes.Count - 1
                                            Select Case DeductionS35_IncVI.ChildNodes(j).Name.Replace(strVar, "")
                                                ' The columns are fixed: AmtDebPL goes to column 1,
                                                ' AmtUs35Allowable to 2 and ExcessAmtOverDebPL to 3.
                                                ' So Section35_2AB with AmtDebPL 5000 puts "5000" in
                                                ' cell (6, 1).
                                                Case "AmtDebPL" : sprDeduction35_Sheet1.Cells(TOTCs_IncVI, 1).Text = DeductionS35_IncVI.ChildNodes(j).InnerText
                                                Case "AmtUs35Allowable" : sprDeduction35_Sheet1.Cells(TOTCs_IncVI, 2).Text = DeductionS35_IncVI.ChildNodes(j).InnerText
                                                Case "ExcessAmtOverDebPL" : sprDeduction35_Sheet1.Cells(TOTCs_IncVI, 3).Text = DeductionS35_IncVI.ChildNodes(j).InnerText
                                            End Select
                                        Next
                                    Next
                                End If
                        End Select

                    End If
                Next
            End If
        End If

        TOTIAEx_IncVI = 0
        TOTCs_IncVI = 0
        ' The same variable is reused for the ScheduleOS element. If that element is missing, none
        ' of the other-sources controls are touched.
        ScheduleCHIBuss_IncVI = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If Not ScheduleCHIBuss_IncVI Is Nothing Then
            If ScheduleCHIBuss_IncVI.HasChildNodes Then
                Dim mNode As XmlNode
                For i As Integer = 0 To ScheduleCHIBuss_IncVI.ChildNodes.Count - 1
                    mNode = ScheduleCHIBuss_IncVI.ChildNodes(i)
                    If mNode IsNot Nothing Then

                        ' Each top-level child of ScheduleOS is dispatched by name. Most of the
                        ' data sits under IncOthThanOwnRaceHorse, and the remaining cases each
                        ' fill a small group of fields.
                        Select Case mNode.Name.Replace(strVar, "")
                            Case "IncOthThanOwnRaceHorse"
                                If mNode.HasChildNodes Then
                                    For j As Integer = 0 To mNode.ChildNodes.Count - 1
                                        Dim mChildNode As XmlNode
                                        mChildNode = mNode.ChildNodes(j)
                                        If mChildNode IsNot Nothing Then

                                            ' Each child element maps to one text box, by name
                                            ' only, so element order within IncOthThanOwnRaceHorse
                                            ' does not matter.
                                            Select Case mChildNode.Name.Replace(strVar, "")
                                                Case "GrossIncChrgblTaxAtAppRate" : txtOtherGrossIncome.Text = mChildNode.InnerText
                                                Case "DividendGross" : txtDividendsIncome.Text = mChildNode.InnerText
                                                Case "InterestGross" : txtInterestIncome.Text = mChildNode.InnerText
                                                Case "IntrstFrmSavingBank" : txtOSbnksaving.Text = mChildNode.InnerText
                                                Case "IntrstFrmTermDeposit" : txtOSTermDeposit.Text = mChildNode.InnerText
                                                Case "IntrstFrmIncmTaxRefund" : txtOSTaxRefund.Text = mChildNode.InnerText
                                                Case "NatofPassThrghIncome" : txtOSPassInc.Text = mChildNode.InnerText
                                                Case "IntrstFrmOthers" : txtOSotherinterest.Text = mChildNode.InnerText
                                                Case "RentFromMachPlantBldgs" : txtRentalIncome.Text = mChildNode.InnerText
                                                Case "Tot562x" : txtTot562x.Text = mChildNode.InnerText
                                                Case "Aggrtvaluewithoutcons562x" : txtOSaggrtvaluewithoutcons562x.Text = mChildNode.InnerText
                                                Case "Immovpropwithoutcons562x" : txtimmovpropwithoutcons562x.Text = mChildNode.InnerText
                                                Case "Immovpropinadeqcons562x" : txtimmovpropinadeqcons562x.Text = mChildNode.InnerText
                                                Case "Anyotherpropwithoutcons562x" : txtanyotherpropwithoutcons562x.Text = mChildNode.InnerText
                                                Case "Anyotherpropinadeqcons562x" : txtanyotherpropinadeqcons562x.Text = mChildNode.InnerText
                                                Case "AnyOtherIncome" : txtOSOthers.Text = mChildNode.InnerText
                                                ' Every child of OthersInc becomes one row of
                                                ' sprOSOther_Sheet1, starting at row 0, so rows
                                                ' already in the sheet are overwritten from the top.
                                                Case "OthersInc"
                                                    Dim Y As Int16 = 0
                                                    For i2 As Int16 = 0 To mChildNode.ChildNodes.Count - 1
                                                        ' The sheet is grown whenever the row about to be
                                                        ' filled is the last one, which keeps one spare row
                                                        ' below the data. Example: with RowCount 1, row 0
                                                        ' gives 0 >= 0, so RowCount becomes 2 before
                                                        ' writing.
                                                        If Y >= sprOSOther_Sheet1.RowCount - 1 Then sprOSOther_Sheet1.RowCount += 1
                                                        For j2 As Int16 = 0 To mChildNode.ChildNodes(Y).ChildNodes.Count - 1
                                                            Select Case mChildNode.ChildNodes(Y).ChildNodes(j2).Name.Replace(strVar, "")
                                                                ' The description goes into Value and the amount
                                                                ' into Text. Column 0 holds the nature of income and
                                                                ' column 1 the amount.
                                                                Case "OthNatOfInc" : sprOSOther_Sheet1.Cells(Y, 0).Value = mChildNode.ChildNodes(Y).ChildNodes(j2).InnerText
                                                                Case "OthAmount" : sprOSOther_Sheet1.Cells(Y, 1).Text = mChildNode.ChildNodes(Y).ChildNodes(j2).InnerText
                                                            End Select
                                                        Next
                                                        Y += 1
                                                    Next
                                                Case "IncChargeableSpecialRates" : txtOSTotSI.Text = mChildNode.InnerText
                                                Case "LtryPzzlChrgblUs115BB" : txtWinningFromLotteries.Text = mChildNode.InnerText
                                                Case "IncChrgblUs115BBE" : txtOSTot115BBE.Text = mChildNode.InnerText
                                                Case "CashCreditsUs68" : txtOS68.Text = mChildNode.InnerText
                                                Case "UnExplndInvstmntsUs69" : txtOS69.Text = mChildNode.InnerText
                                                Case "UnExplndMoneyUs69A" : txtOS69A.Text = mChildNode.InnerText
                                                Case "UnDsclsdInvstmntsUs69B" : txtOS69B.Text = mChildNode.InnerText
                                                Case "UnExplndExpndtrUs69C" : txtOS69C.Text = mChildNode.InnerText
                                                Case "AmtBrwdRepaidOnHundiUs69D" : txtOS69D.Text = mChildNode.InnerText
                                                ' Y is never advanced in this loop, so the three
                                                ' text boxes are filled from the first child
                                                ' element. The outer loop repeats that same read
                                                ' once per child.
                                                Case "TaxAccumulatedBalRecPF"
                                                    Dim Y As Int16 = 0
                                                    For i2 As Int16 = 0 To mChildNode.ChildNodes.Count - 1
                                                        For j2 As Int16 = 0 To mChildNode.ChildNodes(Y).ChildNodes.Count - 1
                                                            Select Case mChildNode.ChildNodes(Y).ChildNodes(j2).Name.Replace(strVar, "")
                                                                Case "AssessmentYear" : txtOSPFAY.Text = mChildNode.ChildNodes(Y).ChildNodes(j2).InnerText
                                                                Case "IncomeBenefit" : txtOSPFIncome.Text = mChildNode.ChildNodes(Y).ChildNodes(j2).InnerText
                                                                Case "TaxBenefit" : txtOSPFTax.Text = mChildNode.ChildNodes(Y).ChildNodes(j2).InnerText
                                                            End Select
                                                        Next
                                                    Next
                                                Case "OthersGross" : txtIncChrgAtSpecialRate.Text = mChildNode.InnerText
                                                ' One OthersGrossDtls element fills one row of
                                                ' sprOSSI_Sheet1. Its row index comes from the
                                                ' sheet's NonEmptyRowCount, so successive elements
                                                ' of this kind target the row that count reports at
                                                ' that moment.
                                                Case "OthersGrossDtls"
                                                    Dim RowCount As Int16 = 0
                                                    RowCount = sprOSSI_Sheet1.NonEmptyRowCount
                                                    ' Guards the row index against a negative count
                                                    ' before it is used as a cell row.
                                                    If RowCount < 0 Then RowCount = 0

                                                    ' Same spare-row rule as above. For example, a row
                                                    ' index of 2 on a sheet of 3 rows gives 2 >= 2, so
                                                    ' the sheet grows to 4.
                                                    If RowCount >= sprOSSI_Sheet1.RowCount - 1 Then
                                                        sprOSSI_Sheet1.RowCount += 1
                                                    End If

                                                    ' Children are matched by name, so SourceDescription
                                                    ' and SourceAmount may appear in either order within
                                                    ' the element.
                                                    For k As Int16 = 0 To mChildNode.ChildNodes.Count - 1
                                                        Select Case mChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "SourceDescription" : sprOSSI_Sheet1.Cells(RowCount, 0).Value = mChildNode.ChildNodes(k).InnerText
                                                            Case "SourceAmount" : sprOSSI_Sheet1.Cells(RowCount, 1).Text = mChildNode.ChildNodes(k).InnerText
                                                        End Select

                                                    Next
                                                Case "PassThrIncOSChrgblSplRate" : txtOS_SI_PassIncome.Text = mChildNode.InnerText
                                                ' PTIOthersGrossDtls writes into the same
                                                ' sprOSSI_Sheet1 and uses the same NonEmptyRowCount
                                                ' rule as OthersGrossDtls, so rows from both element
                                                ' kinds share one sheet.
                                                Case "PTIOthersGrossDtls"
                                                    Dim RowCount As Int16 = 0
                                                    RowCount = sprOSSI_Sheet1.NonEmptyRowCount
                                                    If RowCount < 0 Then RowCount = 0

                                                    If RowCount >= sprOSSI_Sheet1.RowCount - 1 Then
                                                        sprOSSI_Sheet1.RowCount += 1
                                                    End If

                                                    For k As Int16 = 0 To mChildNode.ChildNodes.Count - 1
                                                        Select Case mChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "SourceDescription" : sprOSSI_Sheet1.Cells(RowCount, 0).Value = mChildNode.ChildNodes(k).InnerText
                                                            Case "SourceAmount" : sprOSSI_Sheet1.Cells(RowCount, 1).Text = mChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                Case "IncChargblSplRateOS"
                                                    If mChildNode.HasChildNodes Then
                                                        For k As Int16 = 0 To mChildNode.ChildNodes.Count - 1
                                                            Select Case mChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "TotalAmtTaxUsDTAASchOs" : txtDTAA.Text = mChildNode.ChildNodes(k).InnerText
                                                                ' Each child of NRIOsDTAA is one treaty row in
                                                                ' sprOS2_Sheet1. Its position j2 is used directly as
                                                                ' the sheet row, starting at 0.
                                                                Case "NRIOsDTAA"
                                                                    If mChildNode.ChildNodes(k).HasChildNodes Then
                                                                        For j2 As Int16 = 0 To mChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                            ' Grows the sheet when the current row is its last,
                                                                            ' so a spare row remains after the final entry.
                                                                            If j2 >= sprOS2_Sheet1.RowCount - 1 Then
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If

                                                                            ' Within a treaty entry the fields are matched by
                                                                            ' name into fixed columns 0 to 9.
                                                                            Dim Node As XmlNode = mChildNode.ChildNodes(k).ChildNodes(j2)
                                                                            For j3 As Integer = 0 To Node.ChildNodes.Count - 1
                                                                                Select Case Node.ChildNodes(j3).Name.Replace(strVar, "")
                                                                                    Case "DTAAamt" : sprOS2_Sheet1.Cells(j2, 0).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "NatureOfIncome" : sprOS2_Sheet1.Cells(j2, 1).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "CountryName" : sprOS2_Sheet1.Cells(j2, 2).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "CountryCode" : sprOS2_Sheet1.Cells(j2, 3).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "DTAAarticle" : sprOS2_Sheet1.Cells(j2, 4).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "RateAsPerTreaty" : sprOS2_Sheet1.Cells(j2, 5).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    ' Only the exact text "Y" is shown as "Yes". Any
                                                                                    ' other value, including an empty one, is shown as
                                                                                    ' "No".
                                                                                    Case "TaxRescertifiedFlag" : sprOS2_Sheet1.Cells(j2, 6).Text = IIf(Node.ChildNodes(j3).InnerText = "Y", "Yes", "No")
                                                                                    ' ItemNoincl is stored through Value rather than
                                                                                    ' Text, unlike the other treaty columns.
                                                                                    Case "ItemNoincl" : sprOS2_Sheet1.Cells(j2, 7).Value = Node.ChildNodes(j3).InnerText
                                                                                    Case "RateAsPerITAct" : sprOS2_Sheet1.Cells(j2, 8).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                    Case "ApplicableRate" : sprOS2_Sheet1.Cells(j2, 9).Text = IIf(Node.ChildNodes(j3) Is Nothing, "", Node.ChildNodes(j3).InnerText)
                                                                                End Select
                                                                            Next
                                                                        Next
                                                                    End If
                                                            End Select
                                                        Next
                                                    End If
                                                ' The Expenses, Depreciation and TotDeductions
                                                ' amounts are copied as given. TotDeductions is not
                                                ' recomputed from the other two.
                                                Case "Deductions"
                                                    If mChildNode.HasChildNodes Then
                                                        For j2 As Integer = 0 To mChildNode.ChildNodes.Count - 1
                                                            Select Case mChildNode.ChildNodes(j2).Name.Replace(strVar, "")
                                                                Case "Expenses" : txtExpensesSec57.Text = IIf(mChildNode.ChildNodes(j2) Is Nothing, 0, mChildNode.ChildNodes(j2).InnerText)
                                                                Case "Depreciation" : txtDepreciationSec57.Text = IIf(mChildNode.ChildNodes(j2) Is Nothing, 0, mChildNode.ChildNodes(j2).InnerText)
                                                                Case "TotDeductions" : txtTotalSec57.Text = IIf(mChildNode.ChildNodes(j2) Is Nothing, 0, mChildNode.ChildNodes(j2).InnerText)
                                                            End Select
                                                        Next
                                                    End If
                                                Case "AmtNotDeductibleUs58" : txtOSDed58.Text = mChildNode.InnerText
                                                Case "ProfitChargTaxUs59" : txtOSDed59.Text = mChildNode.InnerText
                                                ' BalanceNoRaceHorse fills txtIncomeFrmOthSrc. The
                                                ' separate top-level total TotOthSrcNoRaceHorse,
                                                ' handled below, fills a different box.
                                                Case "BalanceNoRaceHorse" : txtIncomeFrmOthSrc.Text = mChildNode.InnerText
                                            End Select
                                        End If

                                    Next
                                End If
                            ' Val reads the leading number of the first child's text and yields 0
                            ' when there is none. For example, "1500" gives 1500 and "abc" gives
                            ' 0, and the result is then shown as text.
                            Case "TotOthSrcNoRaceHorse" : txtOtherIncomeOthSource.Text = Val(mNode.ChildNodes(0).InnerText)
                            ' This case has no HasChildNodes check. An element without children
                            ' simply runs the loop zero times.
                            Case "IncFromOwnHorse"
                                For j As Integer = 0 To mNode.ChildNodes.Count - 1
                                    Select Case mNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "Receipts" : txtReceiptRaceHorse.Text = IIf(mNode.ChildNodes(j) Is Nothing, 0, mNode.ChildNodes(j).InnerText)
                                        Case "DeductSec57" : txtDeductionSec57RaceHorse.Text = IIf(mNode.ChildNodes(j) Is Nothing, 0, mNode.ChildNodes(j).InnerText)
                                        Case "AmtNotDeductibleUs58" : txtOSDed58RaceHor.Text = IIf(mNode.ChildNodes(j) Is Nothing, 0, mNode.ChildNodes(j).InnerText)
                                        Case "ProfitChargTaxUs59" : txtOSDed59RaceHor.Text = IIf(mNode.ChildNodes(j) Is Nothing, 0, mNode.ChildNodes(j).InnerText)
                                        Case "BalanceOwnRaceHorse" : txtBalanceRaceHorseIncome.Text = IIf(mNode.ChildNodes(j) Is Nothing, 0, mNode.ChildNodes(j).InnerText)
                                    End Select
                                Next

                            ' Fills row 0 of sprOSAccruDtls_Sheet1 from the first child of this
                            ' element.
                            Case "DividendIncUs115BBDA"
                                If mNode.HasChildNodes Then
                                    Dim nChildBussESR As XmlNode
                                    nChildBussESR = mNode.ChildNodes(0)

                                    ' The five cells are taken by position: grandchildren 0 to 4
                                    ' go to columns 1 to 5, whatever their names. The loop writes
                                    ' the same five cells once per grandchild, so the result is
                                    ' the same as writing them once.
                                    For k As Integer = 0 To nChildBussESR.ChildNodes.Count - 1
                                        ' If fewer than five grandchildren exist, the missing ones
                                        ' raise an error that is skipped, and those cells keep
                                        ' their earlier text.
                                        sprOSAccruDtls_Sheet1.Cells(0, 1).Text = nChildBussESR.ChildNodes(0).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(0, 2).Text = nChildBussESR.ChildNodes(1).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(0, 3).Text = nChildBussESR.ChildNodes(2).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(0, 4).Text = nChildBussESR.ChildNodes(3).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(0, 5).Text = nChildBussESR.ChildNodes(4).InnerText
                                    Next
                                End If

                            ' Same positional layout as the dividend case, but it writes row 1 of
                            ' sprOSAccruDtls_Sheet1.
                            Case "IncFrmLottery"
                                If mNode.HasChildNodes Then
                                    Dim nChildBussESR As XmlNode
                                    nChildBussESR = mNode.ChildNodes(0)

                                    For k As Integer = 0 To nChildBussESR.ChildNodes.Count - 1
                                        ' Columns 1 to 5 of row 1 receive grandchildren 0 to 4 of
                                        ' the first child, matched by position, not by name.
                                        sprOSAccruDtls_Sheet1.Cells(1, 1).Text = nChildBussESR.ChildNodes(0).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(1, 2).Text = nChildBussESR.ChildNodes(1).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(1, 3).Text = nChildBussESR.ChildNodes(2).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(1, 4).Text = nChildBussESR.ChildNodes(3).InnerText
                                        sprOSAccruDtls_Sheet1.Cells(1, 5).Text = nChildBussESR.ChildNodes(4).InnerText
                                    Next

                                End If


                        End Select
                    End If
                Next
            End If
        End If
    End Sub

End Class
