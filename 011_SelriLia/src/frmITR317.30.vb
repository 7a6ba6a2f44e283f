' Copies one business-income schedule out of a filed XML return into the grid controls on this
' form, and then refreshes the screen built from those grids. ImportITR3ScheduleBP finds the
' schedule's root element, walks its children, and matches each element's name with the prefix
' removed. It writes the element's text into fixed cells of sprSchBP_Sheet1, sprBPSec_Sheet1,
' sprBP1_Sheet1 and sprBPSetOff_Sheet1. Those grids are the state it shares with the rest of the
' form. Only after every cell is filled does it copy one total into txtNetTotalFromBP and run the
' btnBP1_Click routine, so that routine sees the imported values.
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Xml
Imports System.Xml.Serialization


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the schedule under RootNodeName into the form's grids. strVar is the element prefix
    ''' the document uses (including any separator). It is joined to RootNodeName for the search and
    ''' removed from each child name before matching. nsmgr must resolve that prefix for the XPath
    ''' search to succeed. XmlDoc and nsmgr are passed ByRef but are only read here. Elements whose
    ''' names match no Case are ignored, and if the same element appears twice, the later one
    ''' overwrites the same cell. OtherExmptIncDtls is the exception: it adds rows.
    ''' </summary>
    Private Sub ImportITR3ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, whether from the XPath search, a cell index or a control, sends
        ' execution to the next statement instead of out of the method. So one failing element
        ' leaves its cell unchanged, and the import carries on with the rest.
        On Error Resume Next
        ' Every write to sprSchBP_Sheet1 goes to this one column, and the value is never
        ' reassigned. Changing it moves the whole schedule to another column of that grid.
        Dim intTps As Integer = 5
        ' Holds one OtherExmptIncDtls element while its name and amount children are copied into a
        ' row of sprBP1_Sheet1.
        Dim NodeIncomeFromBusinessSubNode As System.Xml.XmlNode

        'SchemaNode Create
        Dim NodeIncomeFromBusiness As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' The search above is "//" plus prefix plus root name, so with strVar "p:" and
        ' RootNodeName "X" it finds the first "p:X" anywhere in the document. If nothing matches,
        ' or the search raised an error and was skipped, the node is Nothing. The method then
        ' returns before any grid is touched and before btnBP1_Click runs.
        If NodeIncomeFromBusiness Is Nothing Then
            Exit Sub
        End If

        'Nodes Of Schedule BP
        If NodeIncomeFromBusiness.HasChildNodes Then
            Dim chld As XmlNode
            ' Walks only the direct children of the schedule root. Each of the four top-level
            ' sections below has its own nested loops, and any other child, such as a text or
            ' comment node, matches no Case.
            For j As Integer = 0 To NodeIncomeFromBusiness.ChildNodes.Count - 1
                chld = NodeIncomeFromBusiness.ChildNodes(j)

                If chld IsNot Nothing Then
                    ' Element names still carry the prefix, so it is removed before comparing:
                    ' with strVar "p:", "p:SpecBusinessInc" becomes "SpecBusinessInc". Replace
                    ' removes every occurrence of strVar in the name, not only a leading one. A
                    ' document that uses a different prefix than strVar produces names that match
                    ' no Case.
                    Select Case chld.Name.Replace(strVar, "")
                        ' The largest section feeds sprSchBP_Sheet1 rows 1 to 67 in column intTps,
                        ' in the order the schedule lists its items. Rows 10, 25, 47 and 54 are
                        ' not written anywhere in this method.
                        Case "BusinessIncOthThanSpec"
                            If chld.HasChildNodes Then
                                For m As Integer = 0 To chld.ChildNodes.Count - 1
                                    If chld.ChildNodes(m) IsNot Nothing Then
                                        ' Each grandchild is either a leaf, whose InnerText goes
                                        ' straight into one cell, or a group, which gets one more
                                        ' loop over its own children.
                                        Select Case chld.ChildNodes(m).Name.Replace(strVar, "")
                                            '1 Business Income
                                            Case "ProfBfrTaxPL"
                                                ' The text is copied as it appears in the XML, with
                                                ' no numeric parsing or validation, so whatever the
                                                ' file holds is what the cell shows.
                                                sprSchBP_Sheet1.Cells(1, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "NetPLFromSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "IncRecCredPLOthHeadDtls"
                                                ' This group spreads its five children over rows 4
                                                ' to 8. The same five child names appear again under
                                                ' ExpDebToPLOthHeadDtls, where they map to rows 16
                                                ' to 20.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        'SubSubIncomeFromBusiness
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(8, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 9 finishes the first group. Row 10 is skipped,
                                            ' and the IncCredPL group below resumes at row 11.
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(9, intTps).Text = chld.ChildNodes(m).InnerText
                                            ' This group fills rows 11 to 14 of the main sheet and
                                            ' also a variable-length list in sprBP1_Sheet1.
                                            Case "IncCredPL" 'Income Credited To Profit And Loss Acount Of Business
                                                'Increment Counter for Business table
                                                Dim intCnt As Integer = 0
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        'SubSubIncomeFromBusiness
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(11, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(12, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "OtherExmptIncDtls"
                                                                ' Each OtherExmptIncDtls element that has children
                                                                ' fills one list row: its name goes in column 0 and
                                                                ' its amount in column 1. For example, three such
                                                                ' elements land in rows 0, 1 and 2. An element
                                                                ' without an OperatingRevenueAmt child leaves that
                                                                ' row's column 1 as it was. The loop never clears
                                                                ' the list first.
                                                                If chld.ChildNodes(m).ChildNodes(n).HasChildNodes Then
                                                                    'IncomeCreditedtoProfitLossAcountOfBusiness
                                                                    NodeIncomeFromBusinessSubNode = chld.ChildNodes(m).ChildNodes(n)
                                                                    For o As Integer = 0 To NodeIncomeFromBusinessSubNode.ChildNodes.Count - 1
                                                                        'SubSubIncomeFromBusiness
                                                                        Select Case NodeIncomeFromBusinessSubNode.ChildNodes(o).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                ' Both writes use intCnt before it is incremented,
                                                                                ' so the name and amount of one element share a row.
                                                                                sprBP1_Sheet1.Cells(intCnt, 0).Text = NodeIncomeFromBusinessSubNode.ChildNodes(o).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(intCnt, 1).Text = NodeIncomeFromBusinessSubNode.ChildNodes(o).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The counter advances once per element, not once
                                                                    ' per child, which keeps each name beside its own
                                                                    ' amount.
                                                                    intCnt += 1
                                                                End If
                                                            ' These two items sit after the list in the XML
                                                            ' order, but they still go to the fixed rows 13 and
                                                            ' 14 of the main sheet.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(13, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(14, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(15, intTps).Text = chld.ChildNodes(m).InnerText
                                            ' Uses the same child names as
                                            ' IncRecCredPLOthHeadDtls, twelve rows lower (16 to
                                            ' 20). The parent element is what tells the two groups
                                            ' apart.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(16, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(17, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(18, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(19, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Us115BBF"
                                                                sprSchBP_Sheet1.Cells(20, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 21 to 24 take the remaining expense and
                                            ' adjustment leaves. The depreciation group below
                                            ' skips row 25.
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(21, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(22, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(23, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(24, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DepreciationAllowITAct32"
                                                ' The three depreciation children go to rows 26 to
                                                ' 28, whatever order they appear in the file.
                                                ' Another child name under this group matches no
                                                ' Case.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(26, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(27, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(28, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 29 to 37 continue the single-value items on the
                                            ' main sheet.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(29, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(30, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(31, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(32, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(33, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(34, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(35, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(36, intTps).Text = chld.ChildNodes(m).InnerText
                                            ' This combined item goes to row 37 of the main sheet.
                                            ' The separate per-section items that follow go to a
                                            ' different grid.
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(37, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs32AD"
                                                ' Each per-section item fills its own row, 0 to 8,
                                                ' in column 1 of sprBPSec_Sheet1. These cells are
                                                ' set through Value rather than Text. The main
                                                ' sheet's row 37 is filled only from the combined
                                                ' element, not from these.
                                                sprBPSec_Sheet1.Cells(0, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs33AB"
                                                sprBPSec_Sheet1.Cells(1, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs33ABA"
                                                sprBPSec_Sheet1.Cells(2, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs35ABA"
                                                sprBPSec_Sheet1.Cells(3, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs35ABB"
                                                sprBPSec_Sheet1.Cells(4, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs40A3A"
                                                sprBPSec_Sheet1.Cells(5, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs72A"
                                                sprBPSec_Sheet1.Cells(6, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs80HHD"
                                                sprBPSec_Sheet1.Cells(7, 1).Value = chld.ChildNodes(m).InnerText
                                            Case "DeemIncUs80IA"
                                                sprBPSec_Sheet1.Cells(8, 1).Value = chld.ChildNodes(m).InnerText
                                            ' Back on the main sheet at row 38, so rows 38 to 46
                                            ' follow straight on from row 37.
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(38, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(39, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(40, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(41, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(42, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeductUs32_AD"
                                                sprSchBP_Sheet1.Cells(43, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(44, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(45, intTps).Text = chld.ChildNodes(m).InnerText

                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(46, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeductUs35AC"
                                                ' The three children of this group go to rows 48 to
                                                ' 50. Row 47 is left unwritten, as in the other
                                                ' group breaks.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(48, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(49, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(50, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 51 to 53 hold the totals that come after the
                                            ' deduction items.
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(51, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(52, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(53, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeemedProfitBusUs"
                                                ' The eleven deemed-profit children go to rows 55 to
                                                ' 65, one section per row. Row 54 is skipped before
                                                ' the group.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For n As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        Select Case chld.ChildNodes(m).ChildNodes(n).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(55, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44ADA"
                                                                sprSchBP_Sheet1.Cells(56, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(57, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(58, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(59, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(60, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(61, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(62, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(63, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(64, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(65, intTps).Text = chld.ChildNodes(m).ChildNodes(n).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 66 and 67 end the first section. The
                                            ' speculative section then resumes at row 69.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(66, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(67, intTps).Text = chld.ChildNodes(m).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        '2.Income From Speculative Business
                        Case "SpecBusinessInc"
                            ' This section fills rows 69 to 72 from its four leaf children. Row 68
                            ' is not written.
                            If chld.HasChildNodes Then
                                For m As Integer = 0 To chld.ChildNodes.Count - 1
                                    If chld.ChildNodes(m) IsNot Nothing Then
                                        Select Case chld.ChildNodes(m).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(69, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(70, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(71, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(72, intTps).Text = chld.ChildNodes(m).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        '3. Income From Specified Business
                        Case "SpecifiedBusinessInc"
                            ' This section fills rows 74 to 79. Row 73 is not written.
                            If chld.HasChildNodes Then
                                For m As Integer = 0 To chld.ChildNodes.Count - 1
                                    If chld.ChildNodes(m) IsNot Nothing Then
                                        Select Case chld.ChildNodes(m).Name.Replace(strVar, "")
                                            'Start SpecificedBusinerss
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(74, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(75, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(76, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(77, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "DeductionUs35AD"
                                                sprSchBP_Sheet1.Cells(78, intTps).Text = chld.ChildNodes(m).InnerText
                                            Case "PLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(79, intTps).Text = chld.ChildNodes(m).InnerText
                                                'End SpecificedBusiness
                                        End Select
                                    End If
                                Next
                            End If

                        ' This item is a direct leaf of the schedule root, so its own InnerText is
                        ' used without a further loop.
                        Case "IncChrgUnHdProftGain"
                            sprSchBP_Sheet1.Cells(80, intTps).Text = chld.InnerText
                            ' Reads back the value just placed in row 80 and passes it through
                            ' Val, which returns 0 when the text does not start with a number. The
                            ' number is then shown as text in txtNetTotalFromBP. For example,
                            ' "45000" becomes 45000 and is displayed as "45000".
                            txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(80, intTps).Value)
                        Case "BusSetoffCurrYr" 'IncomeAndLossSet off Table
                            ' The set-off section writes to sprBPSetOff_Sheet1 instead of the main
                            ' sheet. Rows 3 to 7 are used: column 3 holds the set-off amounts, and
                            ' rows 4 and 5 also use columns 2 and 4 for the income before and
                            ' after set-off.
                            If chld.HasChildNodes Then
                                For m As Integer = 0 To chld.ChildNodes.Count - 1
                                    If chld.ChildNodes(m) IsNot Nothing Then
                                        Select Case chld.ChildNodes(m).Name.Replace(strVar, "")

                                            Case "LossSetOffOnBusLoss"
                                                ' This leaf has no income-before or income-after
                                                ' parts, so only the set-off column of row 3 is
                                                ' filled.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = chld.ChildNodes(m).InnerText
                                            Case "SpeculativeInc"
                                                ' The speculative income's three parts fill row 4:
                                                ' the income under that head in column 2, the
                                                ' business loss set off in column 3, and the income
                                                ' after set-off in column 4.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For m1 As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        '"IncOfCurYrUnderThatHead" "BusLossSetoff, "IncOfCurYrAfterSetOff"
                                                        Select Case chld.ChildNodes(m).ChildNodes(m1).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                        End Select
                                                    Next


                                                End If
                                            Case "SpecifiedInc"
                                                ' Same three children as the speculative group,
                                                ' written one row lower, into row 5.
                                                If chld.ChildNodes(m).HasChildNodes Then
                                                    For m1 As Integer = 0 To chld.ChildNodes(m).ChildNodes.Count - 1
                                                        '"IncOfCurYrUnderThatHead" "BusLossSetoff, "IncOfCurYrAfterSetOff"

                                                        Select Case chld.ChildNodes(m).ChildNodes(m1).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = chld.ChildNodes(m).ChildNodes(m1).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 6 and 7 hold the total set off and the loss
                                            ' remaining, each in column 3 only.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = chld.ChildNodes(m).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 3).Text = chld.ChildNodes(m).InnerText

                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If


        ' Runs the button's click routine once all grids are filled, passing a new plain Object as
        ' sender and empty event arguments, so that routine cannot rely on the sender being the
        ' button. It is not reached when the root element was not found, because the method
        ' returns early in that case.
        btnBP1_Click(New Object, New EventArgs)
    End Sub
End Class
