' Loads the other-sources schedule of an XML return into the controls of the frmITR6_19 form.
' ImportScheduleOS finds the first ScheduleOS element and walks its children. It strips the strVar
' prefix from each element name and, by that name, copies the value into a text box or a
' spreadsheet cell. Flat amounts go to text boxes, while repeating elements fill rows of the
' sprOSOther, sprOSSI, sprOS2 and sprOSAccruDtls sheets, which grow as rows are needed. The method
' only writes what the XML holds and never clears a control first, so fields with no matching
' element keep their current contents. Option Strict Off is what lets the Object results of IIf
' and the Double from Val be assigned straight to Text properties.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Data.OleDb
Imports NorraVio.ClsCommon
Imports System.Math
Imports System.Security.Cryptography
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the form's own controls and the given document. strVar is put in front of
    ''' ScheduleOS in the XPath and removed from every element name before matching, and nsmgr must
    ''' resolve whatever prefix strVar carries, or SelectSingleNode finds nothing or fails.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that throws, such as reaching past the last child node, is skipped and
        ' execution carries on with the next one. A malformed or short schedule therefore loads as
        ' far as it can, leaving the affected controls unchanged instead of aborting the whole
        ' import.
        On Error Resume Next

        Dim chNode As XmlNode
        Dim SIRowIndex As Integer = 0
        ' The leading "//" searches the entire document and SelectSingleNode returns only the
        ' first match, so a second ScheduleOS element anywhere would be ignored.
        Dim SINode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        ' With no schedule present the form is left exactly as it was.
        If SINode Is Nothing Then
            Exit Sub
        End If
        If SINode.HasChildNodes Then
            For i As Integer = 0 To SINode.ChildNodes.Count - 1
                chNode = SINode.ChildNodes(i)
                If chNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. The remainder is compared case-sensitively, and unrecognised names
                    ' match no Case and are skipped.
                    Select Case chNode.Name.Replace(strVar, "")
                        ' Most single amounts of the schedule sit one level deeper inside this
                        ' element, and each recognised child goes to its own text box.
                        Case "IncOthThanOwnRaceHorse"
                            If chNode.HasChildNodes Then
                                For j As Integer = 0 To chNode.ChildNodes.Count - 1
                                    Dim subNode As XmlNode = chNode.ChildNodes(j)
                                    If subNode IsNot Nothing Then
                                        Select Case subNode.Name.Replace(strVar, "")
                                            Case "GrossIncChrgblTaxAtAppRate"
                                                txtOtherGrossIncome.Text = subNode.InnerText
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = subNode.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = subNode.InnerText
                                            Case "IntrstFrmSavingBank"
                                                txtOSbnksaving.Text = subNode.InnerText
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = subNode.InnerText
                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = subNode.InnerText
                                            Case "NatofPassThrghIncome"
                                                txtOSPassInc.Text = subNode.InnerText
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = subNode.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = subNode.InnerText
                                            Case "Tot562x"
                                                txtTot562x.Text = subNode.InnerText
                                            Case "Aggrtvaluewithoutcons562x"
                                                txtOSaggrtvaluewithoutcons562x.Text = subNode.InnerText
                                            Case "Immovpropwithoutcons562x"
                                                txtimmovpropwithoutcons562x.Text = subNode.InnerText
                                            Case "Immovpropinadeqcons562x"
                                                txtimmovpropinadeqcons562x.Text = subNode.InnerText
                                            Case "Anyotherpropwithoutcons562x"
                                                txtanyotherpropwithoutcons562x.Text = subNode.InnerText
                                            Case "Anyotherpropinadeqcons562x"
                                                txtanyotherpropinadeqcons562x.Text = subNode.InnerText
                                            Case "AnyOtherIncome"
                                                txtOSOthers.Text = subNode.InnerText
                                            Case "OthersInc"  ''.......... Code Written for Grid here is the code start here.....
                                                ' iRowstart rises in step with ii, so the n-th row
                                                ' element fills grid row n counting from 0,
                                                ' overwriting whatever is already in that row.
                                                Dim iRowstart As Int16 = 0
                                                Dim iRowsEnd As Int16 = subNode.ChildNodes.Count - 1
                                                For ii = 0 To iRowsEnd
                                                    ' The sheet is grown whenever the row about to be
                                                    ' written is its last one, keeping a spare row below
                                                    ' the data. For example, with RowCount 3, writing
                                                    ' row 2 gives 2 >= 2, so RowCount becomes 4 before
                                                    ' the write.
                                                    If iRowstart >= sprOSOther_Sheet1.RowCount - 1 Then
                                                        sprOSOther_Sheet1.RowCount += 1
                                                    End If
                                                    ' Cells within a row are chosen by child name, not
                                                    ' position, so OthNatOfInc and OthAmount may come in
                                                    ' either order and any other child is ignored. The
                                                    ' description is set through Value and the amount
                                                    ' through Text.
                                                    Dim iColEnd As Int16 = subNode.ChildNodes(iRowstart).ChildNodes.Count - 1
                                                    For iCOLs = 0 To iColEnd
                                                        Select Case subNode.ChildNodes(iRowstart).ChildNodes(iCOLs).Name.Replace(strVar, "")
                                                            Case "OthNatOfInc"
                                                                sprOSOther_Sheet1.Cells(iRowstart, 0).Value = subNode.ChildNodes(iRowstart).ChildNodes(iCOLs).InnerText
                                                            Case "OthAmount"
                                                                sprOSOther_Sheet1.Cells(iRowstart, 1).Text = subNode.ChildNodes(iRowstart).ChildNodes(iCOLs).InnerText
                                                        End Select
                                                    Next
                                                    iRowstart += 1
                                                Next
                                            Case "IncChargeableSpecialRates"
                                                txtOSTotSI.Text = subNode.InnerText
                                            Case "LtryPzzlChrgblUs115BB"
                                                txtWinningFromLotteries.Text = subNode.InnerText
                                            Case "IncChrgblUs115BBE"
                                                txtOSTot115BBE.Text = subNode.InnerText
                                            Case "CashCreditsUs68"
                                                txtOS68.Text = subNode.InnerText
                                            Case "UnExplndInvstmntsUs69"
                                                txtOS69.Text = subNode.InnerText
                                            Case "UnExplndMoneyUs69A"
                                                txtOS69A.Text = subNode.InnerText
                                            Case "UnDsclsdInvstmntsUs69B"
                                                txtOS69B.Text = subNode.InnerText
                                            Case "UnExplndExpndtrUs69C"
                                                txtOS69C.Text = subNode.InnerText
                                            Case "AmtBrwdRepaidOnHundiUs69D"
                                                txtOS69D.Text = subNode.InnerText
                                            Case "TaxAccumulatedBalRecPF"
                                                ' Every row element writes into the same three text
                                                ' boxes. With two rows, the second row's year,
                                                ' income and tax overwrite the first's, so only the
                                                ' last row stays visible.
                                                Dim iRowstart1 As Int16 = 0
                                                ' Unlike the OthersInc grid, nothing here grows a
                                                ' sheet, because the values go to text boxes only.
                                                Dim iRowsEnd1 As Int16 = subNode.ChildNodes.Count - 1
                                                For ii1 = 0 To iRowsEnd1
                                                    Dim iColEnd1 As Int16 = subNode.ChildNodes(iRowstart1).ChildNodes.Count - 1
                                                    For in1 = 0 To iColEnd1
                                                        Select Case subNode.ChildNodes(iRowstart1).ChildNodes(in1).Name.Replace(strVar, "")
                                                            Case "AssessmentYear"
                                                                txtOSPFAY.Text = subNode.ChildNodes(iRowstart1).ChildNodes(in1).InnerText
                                                            Case "IncomeBenefit"
                                                                txtOSPFIncome.Text = subNode.ChildNodes(iRowstart1).ChildNodes(in1).InnerText
                                                            Case "TaxBenefit"
                                                                txtOSPFTax.Text = subNode.ChildNodes(iRowstart1).ChildNodes(in1).InnerText
                                                        End Select
                                                    Next
                                                Next
                                            Case "OthersGross"
                                                txtIncChrgAtSpecialRate.Text = subNode.InnerText
                                            Case "OthersGrossDtls"
                                                ' The target row is taken from the sheet's
                                                ' NonEmptyRowCount rather than from a counter. Each
                                                ' OthersGrossDtls element therefore lands on the row
                                                ' after those already holding data, and repeated
                                                ' elements append one row each in document order.
                                                Dim istartOS As Int16 = sprOSSI_Sheet1.NonEmptyRowCount
                                                ' The clamp keeps the row index from going below the
                                                ' first row.
                                                If istartOS < 0 Then istartOS = 0
                                                ' Same spare-row rule as the OthersInc grid: with
                                                ' RowCount 3 and istartOS 2, RowCount becomes 4
                                                ' before the cells are written.
                                                If istartOS >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount += 1
                                                End If

                                                For iOS As Int16 = 0 To subNode.ChildNodes.Count - 1
                                                    Select Case subNode.ChildNodes(iOS).Name.Replace(strVar, "")
                                                        Case "SourceDescription"
                                                            sprOSSI_Sheet1.Cells(istartOS, 0).Value = subNode.ChildNodes(iOS).InnerText
                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(istartOS, 1).Text = subNode.ChildNodes(iOS).InnerText
                                                    End Select
                                                Next
                                            Case "PassThrIncOSChrgblSplRate"
                                                txtOS_SI_PassIncome.Text = subNode.InnerText
                                            Case "PTIOthersGrossDtls"
                                                ' Writes to the same sprOSSI sheet by the same
                                                ' append rule as OthersGrossDtls, so pass-through
                                                ' and ordinary detail rows end up interleaved in the
                                                ' order they appear in the XML.
                                                Dim istartOS As Int16 = sprOSSI_Sheet1.NonEmptyRowCount
                                                If istartOS < 0 Then istartOS = 0
                                                If istartOS >= sprOSSI_Sheet1.RowCount - 1 Then
                                                    sprOSSI_Sheet1.RowCount += 1
                                                End If
                                                For iOS As Int16 = 0 To subNode.ChildNodes.Count - 1
                                                    Select Case subNode.ChildNodes(iOS).Name.Replace(strVar, "")
                                                        Case "SourceDescription"
                                                            sprOSSI_Sheet1.Cells(istartOS, 0).Value = subNode.ChildNodes(iOS).InnerText
                                                        Case "SourceAmount"
                                                            sprOSSI_Sheet1.Cells(istartOS, 1).Text = subNode.ChildNodes(iOS).InnerText
                                                    End Select
                                                Next
                                            ' The treaty-rate data is nested one more level, a
                                            ' total amount plus a list of per-treaty rows.
                                            Case "IncChargblSplRateOS"
                                                If subNode.HasChildNodes Then
                                                    For jOS As Int16 = 0 To subNode.ChildNodes.Count - 1
                                                        Select Case subNode.ChildNodes(jOS).Name.Replace(strVar, "")

                                                            Case "TotalAmtTaxUsDTAASchOs"
                                                                txtDTAA.Text = subNode.ChildNodes(jOS).InnerText
                                                            Case "NRIOsDTAA"
                                                                If subNode.ChildNodes(jOS).HasChildNodes Then
                                                                    ' One sprOS2 row per child of NRIOsDTAA, indexed by
                                                                    ' the child's position from 0. These rows overwrite
                                                                    ' the sheet from the top rather than appending after
                                                                    ' existing data.
                                                                    For iOS1 As Int16 = 0 To subNode.ChildNodes(jOS).ChildNodes.Count - 1
                                                                        ' Keeps a spare row below the one being written, for
                                                                        ' example RowCount 2 with iOS1 1 grows the sheet to
                                                                        ' 3.
                                                                        If iOS1 >= sprOS2_Sheet1.RowCount - 1 Then
                                                                            sprOS2_Sheet1.RowCount += 1
                                                                        End If
                                                                        Dim chNode2 As XmlNode = subNode.ChildNodes(jOS).ChildNodes(iOS1)
                                                                        ' Columns 0 to 9 are picked by child name, so the
                                                                        ' order of fields inside a row does not matter.
                                                                        For jj = 0 To chNode2.ChildNodes.Count - 1
                                                                            Select Case chNode2.ChildNodes(jj).Name.Replace(strVar, "")
                                                                                Case "DTAAamt"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 0).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "NatureOfIncome"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 1).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "CountryName"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 2).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "CountryCode"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 3).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "DTAAarticle"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 4).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "RateAsPerTreaty"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 5).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "TaxRescertifiedFlag"
                                                                                    ' Only the exact text "Y" shows as Yes. Anything
                                                                                    ' else, including an empty value or a lowercase "y",
                                                                                    ' shows as No.
                                                                                    sprOS2_Sheet1.Cells(iOS1, 6).Text = IIf(chNode2.ChildNodes(jj).InnerText = "Y", "Yes", "No")
                                                                                Case "SecITAct", "ItemNoincl"
                                                                                    ' Either element name fills column 7. The literal
                                                                                    ' "5A1bB" is stored as "5A1bA" and every other value
                                                                                    ' is copied unchanged.
                                                                                    If chNode2.ChildNodes(jj).InnerText = "5A1bB" Then
                                                                                        sprOS2_Sheet1.Cells(iOS1, 7).Value = "5A1bA"
                                                                                    Else
                                                                                        sprOS2_Sheet1.Cells(iOS1, 7).Value = chNode2.ChildNodes(jj).InnerText
                                                                                    End If
                                                                                Case "RateAsPerITAct"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 8).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                                Case "ApplicableRate"
                                                                                    sprOS2_Sheet1.Cells(iOS1, 9).Text = IIf(chNode2.ChildNodes(jj) Is Nothing, "", chNode2.ChildNodes(jj).InnerText)
                                                                            End Select
                                                                        Next
                                                                    Next
                                                                End If
                                                        End Select
                                                    Next
                                                End If

                                            ' The section 57 deductions come as named children.
                                            ' Each recognised one fills its own text box and
                                            ' unrecognised ones are skipped.
                                            Case "Deductions"
                                                If subNode.HasChildNodes Then
                                                    For iDed = 0 To subNode.ChildNodes.Count - 1

                                                        Select Case subNode.ChildNodes(iDed).Name.Replace(strVar, "")
                                                            Case "Expenses"
                                                                ' Under Option Strict Off the IIf result, an Object
                                                                ' holding either 0 or the node text, is converted to
                                                                ' a string for Text.
                                                                txtExpensesSec57.Text = IIf(subNode.ChildNodes(iDed) Is Nothing, 0, subNode.ChildNodes(iDed).InnerText)
                                                            ' This name is matched but has no body, so its value
                                                            ' is deliberately not loaded anywhere.
                                                            Case "DeductionUs57iia"
                                                            Case "Depreciation"
                                                                txtDepreciationSec57.Text = IIf(subNode.ChildNodes(iDed) Is Nothing, 0, subNode.ChildNodes(iDed).InnerText)
                                                            Case "TotDeductions"
                                                                txtTotalSec57.Text = IIf(subNode.ChildNodes(iDed) Is Nothing, 0, subNode.ChildNodes(iDed).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' These two amounts and the balance come directly
                                            ' under IncOthThanOwnRaceHorse, next to the detail
                                            ' elements handled above.
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58.Text = subNode.InnerText
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = subNode.InnerText
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = subNode.InnerText

                                        End Select
                                    End If
                                Next

                            End If

                        Case "TotOthSrcNoRaceHorse"
                            ' Val reads the leading numeric part of the first child's text, so
                            ' "1500" gives 1500 and text with no leading number gives 0. The
                            ' result is then shown as a number rather than the raw XML text.
                            txtOtherIncomeOthSource.Text = Val(chNode.ChildNodes(0).InnerText)

                        ' Race-horse figures sit directly under ScheduleOS, not inside
                        ' IncOthThanOwnRaceHorse. They go to their own text boxes, matched by name
                        ' so their order is free.
                        Case "IncFromOwnHorse"
                            For iRH As Integer = 0 To chNode.ChildNodes.Count - 1
                                Select Case chNode.ChildNodes(iRH).Name.Replace(strVar, "")
                                    Case "Receipts"
                                        txtReceiptRaceHorse.Text = IIf(chNode.ChildNodes(iRH) Is Nothing, 0, chNode.ChildNodes(iRH).InnerText)

                                    Case "DeductSec57"
                                        txtDeductionSec57RaceHorse.Text = IIf(chNode.ChildNodes(iRH) Is Nothing, 0, chNode.ChildNodes(iRH).InnerText)

                                    Case "AmtNotDeductibleUs58"
                                        txtOSDed58RaceHor.Text = IIf(chNode.ChildNodes(iRH) Is Nothing, 0, chNode.ChildNodes(iRH).InnerText)

                                    Case "ProfitChargTaxUs59"
                                        txtOSDed59RaceHor.Text = IIf(chNode.ChildNodes(iRH) Is Nothing, 0, chNode.ChildNodes(iRH).InnerText)

                                    Case "BalanceOwnRaceHorse"
                                        txtBalanceRaceHorseIncome.Text = IIf(chNode.ChildNodes(iRH) Is Nothing, 0, chNode.ChildNodes(iRH).InnerText)

                                End Select
                            Next

                        ' The two accrual blocks differ only in the sheet row they fill: row 0
                        ' here and row 1 for lottery income.
                        Case "DividendIncUs115BBDA"
                            If chNode.HasChildNodes Then
                                ' Cells are filled by position, not by name. The first five
                                ' children of the first child element go to columns 1 to 5 in
                                ' document order, so reordering those elements in the XML moves
                                ' values between columns.
                                Dim accNode As XmlNode = chNode.ChildNodes(0)
                                ' Each pass writes the same five cells with the same values, so
                                ' any number of passes gives the result of one. If the element has
                                ' fewer than five children, the out-of-range reads are skipped by
                                ' the error handler and those cells keep their old text.
                                For iAcc As Integer = 0 To accNode.ChildNodes.Count - 1

                                    sprOSAccruDtls_Sheet1.Cells(0, 1).Text = accNode.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 2).Text = accNode.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 3).Text = accNode.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 4).Text = accNode.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(0, 5).Text = accNode.ChildNodes(4).InnerText
                                Next
                            End If

                        ' Same positional copy as the dividend block, but into row 1 of
                        ' sprOSAccruDtls, so both blocks can be present without overwriting each
                        ' other.
                        Case "IncFrmLottery"
                            If chNode.HasChildNodes Then
                                Dim accNode As XmlNode = chNode.ChildNodes(0)
                                For iAcc As Integer = 0 To accNode.ChildNodes.Count - 1

                                    sprOSAccruDtls_Sheet1.Cells(1, 1).Text = accNode.ChildNodes(0).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 2).Text = accNode.ChildNodes(1).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 3).Text = accNode.ChildNodes(2).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 4).Text = accNode.ChildNodes(3).InnerText
                                    sprOSAccruDtls_Sheet1.Cells(1, 5).Text = accNode.ChildNodes(4).InnerText

                                Next
                            End If

                    End Select
                End If
            Next
        End If

    End Sub


End Class
