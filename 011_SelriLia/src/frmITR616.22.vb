' Reads the business-and-profession schedule from a loaded XML return document and copies its
' figures into the form's spreadsheet grids and one text box. ImportITR6ScheduleBP finds the
' schedule's root element anywhere in the document. It removes the prefix text in strVar from each
' element name and uses the bare name to pick a fixed target cell. Most amounts go into one column
' of sprSchBP_Sheet1, a group of deemed-income amounts into sprBPSec_Sheet1, repeated
' exempt-income details into rows of sprBP1_Sheet1, and set-off figures into sprBPSetOff_Sheet1.
' Nothing is cleared beforehand, so any cell whose element is absent keeps its earlier content.
' After the walk it calls the btnBP1 click handler and then the sprSchBP change handler, so both
' run over the freshly filled grids.
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The document and namespace manager come in ByRef but are never reassigned, so the caller's
    ''' references are unchanged. RootNodeName is the bare element name to find. strVar is the
    ''' prefix text joined to it for the XPath query and later stripped from every element name
    ''' before matching.
    ''' </summary>
    Private Sub ImportITR6ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With Resume Next, a failing statement is skipped and the walk goes on with the next one.
        ' One malformed element or bad cell index therefore costs only that cell instead of
        ' aborting the import. The two handler calls at the end still run after such a failure.
        On Error Resume Next
        ' Every sprSchBP_Sheet1 write below uses this as its second index, while the first index
        ' changes per element. The whole schedule therefore lands in this single column of that
        ' sheet.
        Dim xRow As Integer = 5
        Dim rootNode As XmlNode
        ' The leading // searches the entire document, so the first matching element in document
        ' order is taken wherever it sits. rootNode starts as Nothing. If the query cannot be
        ' evaluated with nsmgr and throws, Resume Next skips the assignment and the next line ends
        ' the import.
        rootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Leaving here also skips btnBP1_Click and sprSchBP_Change at the end. A root that is
        ' found but has no children still reaches those two calls.
        If rootNode Is Nothing Then Exit Sub
        ' The loop below would run zero times for a childless root anyway, so this test only skips
        ' straight to the handler calls.
        If rootNode.HasChildNodes Then
            Dim Node As XmlNode
            Dim i As Int32
            ' Only direct children of the root are dispatched at this level. Each recognised block
            ' is then walked one or two levels deeper by its own inner loop. The enclosing block,
            ' not the element order in the XML, decides which rows its descendants fill.
            For i = 0 To rootNode.ChildNodes.Count - 1
                Node = rootNode.ChildNodes(i)
                If Not Node Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, and the result is compared with the bare names below. Text, whitespace
                    ' and comment nodes carry names such as #text that match no Case and are
                    ' passed over, as is any unlisted element.
                    Select Case Node.Name.Replace(strVar, "")
                        ' General business block. Its children fill sprSchBP_Sheet1 rows 1 to 65
                        ' of column xRow, except the deemed-income entries sent to
                        ' sprBPSec_Sheet1. Rows 9, 23, 46 and 53 are never written by this method.
                        Case "BusinessIncOthThanSpec"
                            If Node.HasChildNodes Then
                                Dim j As Integer
                                For j = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' Val reads the leading numeric part of the text and
                                                ' gives 0 when there is none. For example, "2500.75"
                                                ' gives 2500.75, "1,200" gives 1 because parsing
                                                ' stops at the comma, and an empty element gives 0.
                                                ' If the same element appears twice, the later one
                                                ' overwrites this cell.
                                                sprSchBP_Sheet1.Cells(1, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "NetProfLossSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' The same four head names also occur under
                                            ' ExpDebToPLOthHeadDtls. Here they map to rows 4 to 7
                                            ' and there to rows 15 to 18, so the parent element
                                            ' alone decides the row.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(4, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(5, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(6, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(7, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(8, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' Exempt-income block. The scalar amounts go to rows
                                            ' 10 to 13 of the main column, while each
                                            ' OtherExmptIncDtls child becomes its own row in
                                            ' sprBP1_Sheet1.
                                            Case "IncCredPL"
                                                ' m is the next sprBP1_Sheet1 row to fill. It
                                                ' restarts at 0 for every IncCredPL element, so a
                                                ' second IncCredPL element would overwrite the rows
                                                ' written by the first.
                                                Dim m As Integer = 0
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                ' FirmShareInc and AOPBOISharInc fill rows 10 and
                                                                ' 11; row 9 just above them is not written here.
                                                                sprSchBP_Sheet1.Cells(10, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(11, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "OtherExmptIncDtls"
                                                                If Node.ChildNodes(j).ChildNodes(k).HasChildNodes Then
                                                                    Dim xNode As XmlNode = Node.ChildNodes(j).ChildNodes(k)
                                                                    ' Adds one row only when the target row does not
                                                                    ' exist yet. Trace with RowCount 1 and three detail
                                                                    ' entries: m=0 uses the existing row 0, m=1 finds
                                                                    ' 1<=1 and raises RowCount to 2, and m=2 raises it
                                                                    ' to 3. Rows past the last entry are neither removed
                                                                    ' nor cleared, so older content there stays.
                                                                    If sprBP1_Sheet1.RowCount <= m Then sprBP1_Sheet1.RowCount += 1
                                                                    Dim l As Integer
                                                                    ' Name and amount may come in either order. Both
                                                                    ' land in the same row m, because m advances only
                                                                    ' after this loop finishes.
                                                                    For l = 0 To xNode.ChildNodes.Count - 1
                                                                        Select Case xNode.ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                ' The revenue name is stored as raw text, while the
                                                                                ' amount in column 1 passes through Val like the
                                                                                ' other amounts.
                                                                                sprBP1_Sheet1.Cells(m, 0).Text = xNode.ChildNodes(l).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(m, 1).Value = Val(xNode.ChildNodes(l).InnerText)
                                                                        End Select
                                                                    Next
                                                                    ' m advances only for detail elements that have
                                                                    ' children, so an empty OtherExmptIncDtls takes up
                                                                    ' no row.
                                                                    m += 1
                                                                End If
                                                            ' OthExempInc and TotExempInc go to rows 12 and 13
                                                            ' of the main column. TotExempInc is copied as given
                                                            ' and not summed here.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(12, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotExempInc"
                                                                sprSchBP_Sheet1.Cells(13, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(14, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' Same head names as under IncRecCredPLOthHeadDtls,
                                            ' placed in rows 15 to 18 for the expenses debited.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(15, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(16, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(17, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "UnderSec115BBF"
                                                                sprSchBP_Sheet1.Cells(18, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(19, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(20, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(21, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(22, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' The depreciation allowed is split into its parts and
                                            ' total in rows 24 to 26. Row 23, between the book
                                            ' depreciation in row 22 and these parts, is not
                                            ' written here.
                                            Case "DepreciationAllowITAct32"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            ' The _ii element fills row 24 and the _i element
                                                            ' fills row 25. The row follows the element name,
                                                            ' whichever order they appear in.
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(24, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(25, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(26, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(27, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(28, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(29, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(30, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(31, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(32, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(33, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(34, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(35, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' From here to DeemIncUs80IA, the amounts go to column
                                            ' 1, rows 0 to 11, of the separate sprBPSec_Sheet1.
                                            ' DeemIncUs41, DeemIncUs3380HHD80IA and DeemIncUs43CA
                                            ' still go to the main schedule column.
                                            Case "DeemIncUs32AC"
                                                ' This assigns through Text rather than Value, so
                                                ' the Double from Val is first turned into its
                                                ' string form. For example, "3000.50" is stored as
                                                ' "3000.5" and non-numeric text as "0".
                                                sprBPSec_Sheet1.Cells(0, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs32AD"
                                                sprBPSec_Sheet1.Cells(1, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33AB"
                                                sprBPSec_Sheet1.Cells(2, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33ABA"
                                                sprBPSec_Sheet1.Cells(3, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35ABA"
                                                sprBPSec_Sheet1.Cells(4, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35ABB"
                                                sprBPSec_Sheet1.Cells(5, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs35AC"
                                                sprBPSec_Sheet1.Cells(6, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs40A3A"
                                                sprBPSec_Sheet1.Cells(7, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs33AC"
                                                sprBPSec_Sheet1.Cells(8, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs72A"
                                                sprBPSec_Sheet1.Cells(9, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs80HHD"
                                                sprBPSec_Sheet1.Cells(10, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeemIncUs80IA"
                                                sprBPSec_Sheet1.Cells(11, 1).Text = Val(Node.ChildNodes(j).InnerText)
                                            ' Writing to the main column resumes at row 36,
                                            ' directly after the last deemed-income row written
                                            ' above.
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(36, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(37, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(38, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(39, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' The deduction entries occupy rows 40 to 52.
                                            ' DeductUs35AC expands into rows 47 to 49, and row 46
                                            ' is not written here.
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(40, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeductUs32AD"
                                                sprSchBP_Sheet1.Cells(41, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "Amt32AC"
                                                sprSchBP_Sheet1.Cells(42, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(43, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(44, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(45, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' This element is read only as a container. Its three
                                            ' children fill rows 47 to 49, and any text sitting
                                            ' directly inside it is ignored.
                                            Case "DeductUs35AC"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(47, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(48, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(49, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(50, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(51, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(52, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            ' Deemed profits under the listed sections fill rows
                                            ' 54 to 63. TotDeemedProfitBusUs in row 63 is copied
                                            ' from the XML, not computed from the rows above it.
                                            Case "DeemedProfitBusUs"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(54, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(55, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(56, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(57, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(58, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(59, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(60, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "ChapterXIIG"
                                                                sprSchBP_Sheet1.Cells(61, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(62, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(63, xRow).Value = Val(Node.ChildNodes(j).ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' These two rows take InnerText without Val. The cell
                                            ' keeps exactly what the XML holds, including text Val
                                            ' would have cut short or turned into 0.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(64, xRow).Text = Node.ChildNodes(j).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(65, xRow).Text = Node.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Speculative business block, filling rows 67 to 70. Row 66 is not written
                        ' by this method.
                        Case "SpecBusinessInc"
                            If Node.HasChildNodes Then
                                Dim j As Integer
                                For j = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(67, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(68, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(69, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(70, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Specified business block, filling rows 72 to 77 and leaving row 71
                        ' untouched.
                        Case "IncSpecifiedBusiness"
                            If Node.HasChildNodes Then
                                Dim j As Integer
                                For j = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(72, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(73, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(74, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(75, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(76, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(77, xRow).Value = Val(Node.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' A direct child of the root rather than of a block. Its whole InnerText
                        ' goes to Val, so if it held child elements their texts would be joined
                        ' together before parsing.
                        Case "IncChrgUnHdProftGain"
                            ' The Double from Val becomes a string for the text box. For example,
                            ' "0045" displays as "45".
                            txtNetTotalFromBP.Text = Val(Node.InnerText)
                        ' Set-off figures go into sprBPSetOff_Sheet1 as raw text, without Val, in
                        ' rows 3 to 7 across columns 2 to 4.
                        Case "BusSetoffCurrYr"
                            If Node.HasChildNodes Then
                                Dim j As Integer
                                For j = 0 To Node.ChildNodes.Count - 1
                                    If Not Node.ChildNodes(j) Is Nothing Then
                                        Select Case Node.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                ' Row 3 gets a value only in column 3, the
                                                ' business-loss set-off column.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = Node.ChildNodes(j).InnerText
                                            Case "SpeculativeInc"
                                                ' Speculative income uses row 4: current-year income
                                                ' in column 2, business loss set off in column 3,
                                                ' and income after set-off in column 4.
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Same three children as SpeculativeInc, placed in row
                                            ' 5 with the same column layout.
                                            Case "SpecifiedInc"
                                                If Node.ChildNodes(j).HasChildNodes Then
                                                    Dim k As Integer
                                                    For k = 0 To Node.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case Node.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = Node.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The total and the remaining loss fill only column 3,
                                            ' in rows 6 and 7, the same loss column used by rows 3
                                            ' to 5.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 3).Text = Node.ChildNodes(j).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 3).Text = Node.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

        ' Runs the btnBP1 click handler as if the button were pressed, with a new Object as sender
        ' and empty EventArgs. It is reached whenever a root element was found, even if some cell
        ' writes failed and were skipped.
        Call btnBP1_Click(New System.Object, New System.EventArgs)
        ' Runs the sprSchBP change handler after btnBP1_Click, with both arguments Nothing, so
        ' handler code reading its sender or event arguments gets Nothing. An exception left
        ' unhandled inside either call is absorbed by Resume Next, and the sub returns normally.
        Call sprSchBP_Change(Nothing, Nothing)
    End Sub

End Class
