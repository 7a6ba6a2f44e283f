' Reads one block of an XML return document and copies its values onto this form's grids and a
' text box. The method finds a single element whose name is a caller-supplied prefix plus a root
' name, then walks its children by name with the prefix removed. Matching values go into fixed
' rows of column 5 of sprSchBP_Sheet1, a growing list of name and amount rows in sprBP1_Sheet1,
' fixed cells of sprBPSetOff_Sheet1, and txtNetTotalFromBP. The grids are state shared with the
' rest of the form. The two handlers at the end run only after every cell has been written, so
' they see the imported values.
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the element named strVar &amp; RootNodeName. strVar is both prepended to
    ''' the root name in the XPath and stripped from every child name before matching, so the Select
    ''' Case labels are plain names. nsmgr must resolve whatever prefix strVar carries, or
    ''' SelectSingleNode fails. Nothing is returned: the result is the changed grid cells.
    ''' </summary>
    Private Sub ImportITR6ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every runtime error, such as a bad cell index, a conversion failure or an exception from
        ' the handlers called at the end, is skipped and execution continues with the next
        ' statement, so a partly broken document still fills whatever it can.
        On Error Resume Next
        ' Every sprSchBP_Sheet1 cell written below uses this one column; only the row changes per
        ' element.
        Dim intCol As Integer = 5
        ' "//" searches the whole document at any depth and only the first match is used. With
        ' strVar "p:" and RootNodeName "X" the path is "//p:X".
        Dim xmlnod1 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root element is absent, the method leaves at once: no cell changes and neither
        ' btnBP1_Click nor sprSchBP_Change runs.
        If xmlnod1 Is Nothing Then
            Exit Sub
        End If

        'ScheduleBP

        If xmlnod1.HasChildNodes Then
            Dim xmlnod2 As XmlNode

            ' Children are handled in document order. If the same name appears twice, the later
            ' value overwrites the same cell, so the last one wins.
            For intRow As Integer = 0 To xmlnod1.ChildNodes.Count - 1
                xmlnod2 = xmlnod1.ChildNodes(intRow)

                If (Not xmlnod2 Is Nothing) Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. Names that match no Case, including text or comment nodes such as
                    ' "#text", are silently ignored.
                    Select Case xmlnod2.Name.Replace(strVar, "")
                        ' This branch fills rows 1 to 62 of sprSchBP_Sheet1 from the children of
                        ' this element, partly through one more level of nested groups.
                        Case "BusinessIncOthThanSpec"
                            If xmlnod2.HasChildNodes Then
                                For intR As Integer = 0 To xmlnod2.ChildNodes.Count - 1
                                    If Not (xmlnod2.ChildNodes(intR) Is Nothing) Then
                                        ' The same prefix stripping is applied at this level, so
                                        ' only the listed names have any effect.
                                        Select Case xmlnod2.ChildNodes(intR).Name.Replace(strVar, "")
                                            'Business Profit (other than speculative and specified business)
                                            Case "ProfBfrTaxPL" 'BusinessProfitOthThanSpecBusFromPL
                                                ' Val reads the leading numeric part of the text and
                                                ' gives 0 when there is none. For example, "2500"
                                                ' gives 2500, "" gives 0 and "1,200" gives 1 because
                                                ' the comma stops parsing.
                                                sprSchBP_Sheet1.Cells(1, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "NetPLFromSpecBus" 'NetProfLossFromSpecifiedBus
                                                sprSchBP_Sheet1.Cells(2, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "NetProfLossSpecifiedBus" 'NetProfitLossSpecifiedBusiness
                                                sprSchBP_Sheet1.Cells(3, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "IncRecCredPLOthHeadDtls" 'IncomeCredPLOtherHeadDetails
                                                ' A group element. Its own children fill rows 4 to
                                                ' 6. Any missing child leaves its row as it was
                                                ' before the import.
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(4, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(5, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(6, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            ' Row 8 is not written by this method.
                                            Case "PLUs44sChapXIIG" 'PLU/s 44 AE of ChapterXIIG
                                                sprSchBP_Sheet1.Cells(7, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "IncCredPL" 'IncomeCredPL 
                                                ' The list row counter starts at 0 again each time
                                                ' an IncCredPL element is met, so a second IncCredPL
                                                ' overwrites sprBP1_Sheet1 from row 0 rather than
                                                ' appending.
                                                Dim inttxtBPExemp As Integer = 0
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")

                                                            ' Rows 9 to 12 come from the IncCredPL children.
                                                            ' OtherExmptIncDtls is a repeating entry and goes to
                                                            ' the separate sprBP1 grid, not to these rows.
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(9, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "AOPBOISharInc" 'AOPBOISharInc
                                                                sprSchBP_Sheet1.Cells(10, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "OtherExmptIncDtls" 'OtherExmptIncDtls
                                                                ' Each OtherExmptIncDtls that has children becomes
                                                                ' one row of sprBP1_Sheet1. Empty entries are
                                                                ' skipped and use no row.
                                                                If xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).HasChildNodes Then
                                                                    Dim XmlLoanNode As XmlNode = xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid)
                                                                    ' The grid is grown one row at a time only when the
                                                                    ' counter has reached RowCount. With 1 row and the
                                                                    ' counter at 1, RowCount becomes 2 and row 1 is
                                                                    ' written. Rows already present past the last entry
                                                                    ' are neither cleared nor removed.
                                                                    If sprBP1_Sheet1.RowCount <= inttxtBPExemp Then sprBP1_Sheet1.RowCount += 1
                                                                    For intRowGri As Integer = 0 To XmlLoanNode.ChildNodes.Count - 1
                                                                        Select Case XmlLoanNode.ChildNodes(intRowGri).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                ' The name is copied as raw text, while the amount
                                                                                ' in column 1 goes through Val.
                                                                                sprBP1_Sheet1.Cells(inttxtBPExemp, 0).Text = XmlLoanNode.ChildNodes(intRowGri).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(inttxtBPExemp, 1).Value = Val(XmlLoanNode.ChildNodes(intRowGri).InnerText)
                                                                        End Select
                                                                    Next
                                                                    ' The counter advances after each entry with
                                                                    ' children, so the next entry goes to the following
                                                                    ' row.
                                                                    inttxtBPExemp = inttxtBPExemp + 1
                                                                End If
                                                            Case "OthExempInc" 'OthExempInc
                                                                sprSchBP_Sheet1.Cells(11, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "TotExempInc" 'TotExempInc
                                                                sprSchBP_Sheet1.Cells(12, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If

                                            ' Rows 13 to 19 follow. ExpDebToPLOthHeadDtls has the
                                            ' same three child names as the group for rows 4 to 6,
                                            ' but writes them to rows 14 to 16.
                                            Case "BalancePLOthThanSpecBus" 'BalancePLOthThanSpecBus
                                                sprSchBP_Sheet1.Cells(13, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "ExpDebToPLOthHeadDtls" 'IncomeDebPLOtherHeadDetails
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(14, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(15, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(16, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "ExpDebToPLExemptInc" 'ExpDebToPLExemptInc
                                                sprSchBP_Sheet1.Cells(17, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "TotExpDebPL" 'TotExpDebPL
                                                sprSchBP_Sheet1.Cells(18, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(19, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            ' Row 20 is a single value. The group after it fills
                                            ' rows 22 to 24, and row 21 is not written here.
                                            Case "DepreciationDebPLCosAct" '8
                                                sprSchBP_Sheet1.Cells(20, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DepreciationAllowITAct32" '9
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(22, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(23, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(24, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 25 to 37 are each copied from a single child
                                            ' element with no nesting.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(25, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(26, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(27, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(28, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(29, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(30, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(31, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(32, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(33, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(34, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(35, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(36, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(37, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            ' Rows 38 to 42 are single values. The DeductUs35AC
                                            ' group that follows fills rows 44 to 46, so row 43 is
                                            ' not written.
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(38, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "Amt32AC"
                                                sprSchBP_Sheet1.Cells(39, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(40, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(41, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(42, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DeductUs35AC"
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(44, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(45, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(46, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 47 to 49 are single values. The
                                            ' DeemedProfitBusUs group then fills rows 51 to 60,
                                            ' leaving row 50 untouched.
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(47, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(48, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(49, intCol).Value = Val(xmlnod2.ChildNodes(intR).InnerText)
                                            Case "DeemedProfitBusUs"
                                                If xmlnod2.ChildNodes(intR).HasChildNodes Then
                                                    For intRowGrid As Integer = 0 To xmlnod2.ChildNodes(intR).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                                            ' Each section name maps to its own row, 51 to 60 in
                                                            ' the order listed, with the total in row 60.
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(51, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(52, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(53, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(54, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(55, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(56, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(57, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "ChapterXIIG"
                                                                sprSchBP_Sheet1.Cells(58, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(59, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(60, intCol).Value = Val(xmlnod2.ChildNodes(intR).ChildNodes(intRowGrid).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Unlike the rows above, rows 61 and 62 get the raw
                                            ' text through .Text without Val, so "1,200" is kept
                                            ' as written instead of becoming 1.
                                            Case "NetPLAftAdjBusOthThanSpec" 'NetPLAftAdjBusOthThanSpec
                                                sprSchBP_Sheet1.Cells(61, intCol).Text = xmlnod2.ChildNodes(intR).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C" 'NetPLBusOthThanSpec7A7B7C
                                                sprSchBP_Sheet1.Cells(62, intCol).Text = xmlnod2.ChildNodes(intR).InnerText
                                        End Select
                                    End If 'If Not (xmlnod2.ChildNodes(intR) Is Nothing) Then

                                Next
                            End If 'If xmlnod2.HasChildNodes Then
                        ' The children of this element fill rows 64 to 67 directly, with no nested
                        ' groups. Row 63 is not written.
                        Case "SpecBusinessInc"
                            If xmlnod2.HasChildNodes Then
                                For intRowGrid As Integer = 0 To xmlnod2.ChildNodes.Count - 1
                                    If Not (xmlnod2.ChildNodes(intRowGrid) Is Nothing) Then
                                        Select Case xmlnod2.ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(64, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(65, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(66, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(67, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The children fill rows 69 to 74 in the same one-level way. Row 68 is not
                        ' written.
                        Case "IncSpecifiedBusiness"
                            If xmlnod2.HasChildNodes Then
                                For intRowGrid As Integer = 0 To xmlnod2.ChildNodes.Count - 1
                                    If Not (xmlnod2.ChildNodes(intRowGrid) Is Nothing) Then
                                        Select Case xmlnod2.ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(69, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(70, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(71, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(72, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(73, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)
                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(74, intCol).Value = Val(xmlnod2.ChildNodes(intRowGrid).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The whole InnerText of the element is passed through Val, and the
                        ' resulting Double becomes the text box string. For example, "1500.00"
                        ' shows as "1500" and text that is not a number shows as "0".
                        Case "IncChrgUnHdProftGain"
                            txtNetTotalFromBP.Text = Val(xmlnod2.InnerText)

                        ' Fills the set-off grid, rows 3 to 7, as raw text with no Val. Columns 2
                        ' to 4 are used only by the nested groups.
                        Case "BusSetoffCurrYr"
                            'BPSetOff
                            If xmlnod2.HasChildNodes Then
                                For intRowGrid As Integer = 0 To xmlnod2.ChildNodes.Count - 1
                                    If Not (xmlnod2.ChildNodes(intRowGrid) Is Nothing) Then
                                        Select Case xmlnod2.ChildNodes(intRowGrid).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                ' Only column 3 of row 3 is set by this element.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = xmlnod2.ChildNodes(intRowGrid).InnerText
                                            Case "SpeculativeInc"
                                                ' Each of the three child values of the group goes
                                                ' to its own column, 2, 3 or 4, of row 4.
                                                If xmlnod2.ChildNodes(intRowGrid).HasChildNodes Then
                                                    For intR As Integer = 0 To xmlnod2.ChildNodes(intRowGrid).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' Same layout as the group above, but written to row
                                            ' 5.
                                            Case "SpecifiedInc"
                                                If xmlnod2.ChildNodes(intRowGrid).HasChildNodes Then
                                                    For intR As Integer = 0 To xmlnod2.ChildNodes(intRowGrid).ChildNodes.Count - 1
                                                        Select Case xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = xmlnod2.ChildNodes(intRowGrid).ChildNodes(intR).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' The totals go to column 3 of rows 6 and 7.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = xmlnod2.ChildNodes(intRowGrid).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 3).Text = xmlnod2.ChildNodes(intRowGrid).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

        ' Runs once after all children are processed, even when the root had no children, but
        ' never when the root was missing. Any exception raised inside the handler is absorbed by
        ' the On Error Resume Next above.
        btnBP1_Click(New Object, New System.EventArgs)
        ' Called after btnBP1_Click and with Nothing for both arguments, so the change handler
        ' runs once against the fully imported grids rather than once per cell.
        sprSchBP_Change(Nothing, Nothing)
    End Sub

End Class
