' Copies the values of one XML return loaded in XmlDoc into this form's schedule grids and a total
' text box. ImportITR5ScheduleBP finds the first CorpScheduleBP element and walks its children in
' document order. For each element name it recognises, compared after removing strVar, it writes
' the value into a fixed cell of sprSchBP_Sheet1 or sprBPSetOff_Sheet1, or into txtNetTotalFromBP.
' Repeated entries of one kind go into successive rows of sprBP1_Sheet1. XmlDoc, nsmgr and strVar
' must be set before the call, and the method itself writes no cell for which it finds no element.
#Region "Imports"
Imports System.Drawing
Imports System.Xml
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Linq
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.Office.Core

#End Region

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from the form fields XmlDoc, nsmgr
    ''' and strVar, and all output goes straight into controls on the form, so calling it twice over
    ''' the same document simply rewrites the same cells.
    ''' </summary>
    Private Sub ImportITR5ScheduleBP()

        ' Any runtime error, such as a bad cell index or a failure inside btnBP1_Click, makes
        ' execution continue at the next statement. An import problem therefore never reaches the
        ' caller: the affected cell just keeps its previous contents, and the loop moves on.
        On Error Resume Next
        ' Column index used for every write into sprSchBP_Sheet1 below; changing it moves the
        ' whole imported column, while sprBPSetOff_Sheet1 and sprBP1_Sheet1 use their own literal
        ' columns and are not affected.
        Dim ind As Integer = 5
        Dim objNode As XmlNode
        ' The "//" axis searches the whole document, so the element is found at any depth; when
        ' more than one CorpScheduleBP exists, only the first in document order is read. nsmgr
        ' must resolve whatever namespace prefix strVar carries, otherwise the query fails and,
        ' under the error handler above, objNodeList stays Nothing.
        Dim objNodeList As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "CorpScheduleBP", nsmgr)
        ' With no schedule element in the document the method ends here and leaves every grid and
        ' the text box exactly as they were.
        If objNodeList Is Nothing Then Exit Sub
        ' An empty CorpScheduleBP element is treated the same as a missing one: nothing is
        ' written.
        If objNodeList.HasChildNodes Then
            For index As Integer = 0 To objNodeList.ChildNodes.Count - 1
                objNode = objNodeList.ChildNodes(index)
                If objNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one, and the result is matched case-sensitively. Whitespace or comment nodes
                    ' have names such as "#text" and match no case, so they are skipped without
                    ' effect; unknown element names are ignored the same way.
                    Select Case (objNode.Name).Replace(strVar, "")
                        ' Fills rows 1 to 65 of sprSchBP_Sheet1, each child name owning one row.
                        ' Rows 9, 23, 45, 52 and 66 are never assigned by this method, so whatever
                        ' they hold is left alone. If the same child name occurs twice, the later
                        ' value overwrites the earlier one in the same cell.
                        Case "BusinessIncOthThanSpec"
                            If objNode.HasChildNodes Then
                                For index1 As Integer = 0 To objNode.ChildNodes.Count - 1
                                    If objNode.ChildNodes(index1) IsNot Nothing Then
                                        Select Case objNode.ChildNodes(index1).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' Val reads the longest leading number and returns 0
                                                ' when there is none. For example "2500" gives 2500,
                                                ' "-300" gives -300, "1,500" gives 1 because the
                                                ' comma stops parsing, and an empty element gives 0.
                                                ' The resulting Double is then stored as text in the
                                                ' cell.
                                                sprSchBP_Sheet1.Cells(1, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "NetProfLossSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' A nested group: its four known children go to rows 4
                                            ' to 7, and any other child name inside it is ignored.
                                            ' Unlike the outer loops, these inner loops do not
                                            ' test the child for Nothing before reading its Name.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index2 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index2).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' A plain leaf value, mapped to row 8; row 9 is
                                            ' skipped before the IncCredPL group starts at row 10.
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(8, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' Mixes fixed cells (rows 10 to 13 of sprSchBP_Sheet1)
                                            ' with a repeating list, OtherExmptIncDtls, whose
                                            ' entries are written one per row into sprBP1_Sheet1
                                            ' starting at row 0.
                                            Case "IncCredPL"
                                                ' Because the declaration carries an initializer,
                                                ' count2 is reset to 0 each time an IncCredPL
                                                ' element is processed. A second IncCredPL element
                                                ' would therefore write its list entries from row 0
                                                ' again, over the first one's.
                                                Dim count2 As Integer = 0
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index2 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index2).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(10, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(11, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "OtherExmptIncDtls"
                                                                ' Grows the list grid so that a spare row always
                                                                ' remains after the one about to be filled. For
                                                                ' example, with RowCount 1 and count2 0, the test 0
                                                                ' >= 0 holds and RowCount becomes 2. The entry then
                                                                ' goes into row 0, and the next entry (count2 1)
                                                                ' raises RowCount to 3. Existing rows are never
                                                                ' removed or cleared first.
                                                                If count2 >= sprBP1_Sheet1.RowCount - 1 Then
                                                                    sprBP1_Sheet1.RowCount += 1
                                                                End If

                                                                ' An entry with no children still triggers the row
                                                                ' growth above but neither writes cells nor advances
                                                                ' count2, so the next entry reuses the same row
                                                                ' index.
                                                                If objNode.ChildNodes(index1).ChildNodes(index2).HasChildNodes Then
                                                                    Dim objNode3 As XmlNode = objNode.ChildNodes(index1).ChildNodes(index2)
                                                                    For index3 As Integer = 0 To objNode3.ChildNodes.Count - 1
                                                                        Select Case objNode3.ChildNodes(index3).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                ' Name and amount are copied as raw text without
                                                                                ' Val, so the amount keeps its original formatting,
                                                                                ' such as commas, exactly as it appears in the XML.
                                                                                sprBP1_Sheet1.Cells(count2, 0).Text = objNode3.ChildNodes(index3).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(count2, 1).Text = objNode3.ChildNodes(index3).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The button handler is invoked once per filled
                                                                    ' entry, after both of that row's cells are written,
                                                                    ' with Nothing for both sender and event arguments;
                                                                    ' any error it raises is swallowed by the handler at
                                                                    ' the top of this method.
                                                                    btnBP1_Click(Nothing, Nothing)
                                                                    ' Advances only after a row has been filled, so list
                                                                    ' entries land in consecutive rows in document
                                                                    ' order.
                                                                    count2 += 1
                                                                End If

                                                            ' Back to fixed cells: these siblings of the list
                                                            ' entries go to rows 12 and 13 regardless of how
                                                            ' many list rows were written.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(12, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(13, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(14, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' Uses the same four child names as
                                            ' IncRecCredPLOthHeadDtls, but because each group has
                                            ' its own inner Select, the parent decides the row:
                                            ' here rows 15 to 18 instead of 4 to 7.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index11 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index11).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(15, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(16, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(17, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(18, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 19 to 22 take single leaf values; row 23 is
                                            ' left untouched before the next group.
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(19, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(20, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(21, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(22, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' Nested group mapped to rows 24 to 26; its children
                                            ' are matched by exact name after strVar removal, so
                                            ' the two similar-looking child names land in distinct
                                            ' rows.
                                            Case "DepreciationAllowITAct32"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index11 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index11).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(24, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(25, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(26, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 27 to 44 are a run of single leaf values, one
                                            ' element name per row, read with Val like the rest of
                                            ' this sheet.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(27, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(28, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(29, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(30, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(31, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(32, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(33, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(34, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(35, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(36, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(37, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(38, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(39, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(40, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeductUs32AD"
                                                sprSchBP_Sheet1.Cells(41, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(42, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(43, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(44, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' Nested group mapped to rows 46 to 48; row 45 is
                                            ' skipped before it.
                                            Case "DeductUs35AC"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index11 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index11).Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(46, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(47, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(48, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Leaf values for rows 49 to 51; row 52 is skipped
                                            ' before the DeemedProfitBusUs group.
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(49, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(50, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(51, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            ' Nested group of eleven children mapped to rows 53 to
                                            ' 63, ending with its own total in row 63.
                                            Case "DeemedProfitBusUs"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index11 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index11).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(53, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(54, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(55, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(56, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(57, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(58, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(59, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(60, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "Section44DB"
                                                                sprSchBP_Sheet1.Cells(61, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(62, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(63, ind).Text = Val(objNode.ChildNodes(index1).ChildNodes(index11).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The last two values of this group go to rows 64 and
                                            ' 65.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(64, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(65, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' A separate top-level group mapped to rows 67 to 70 of the same column;
                        ' row 66 between the two groups is never written.
                        Case "SpecBusinessInc"
                            If objNode.HasChildNodes Then
                                For index1 As Integer = 0 To objNode.ChildNodes.Count - 1
                                    If objNode.ChildNodes(index1) IsNot Nothing Then
                                        Select Case objNode.ChildNodes(index1).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(67, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(68, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(69, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(70, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' Another top-level group, mapped to rows 72 to 77; row 71 is skipped.
                        Case "IncSpecifiedBusiness"
                            If objNode.HasChildNodes Then
                                For index1 As Integer = 0 To objNode.ChildNodes.Count - 1
                                    If objNode.ChildNodes(index1) IsNot Nothing Then
                                        Select Case objNode.ChildNodes(index1).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(72, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(73, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(74, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(75, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "DedSec35AD"
                                                sprSchBP_Sheet1.Cells(76, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "ProfitLossSpecifiedBusFinal"
                                                sprSchBP_Sheet1.Cells(77, ind).Text = Val(objNode.ChildNodes(index1).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' Reads the whole element's InnerText. If the element had child elements,
                        ' that would be their text run together, and Val would keep only the
                        ' leading number. The value goes to a text box rather than a grid cell.
                        Case "IncChrgUnHdProftGain"
                            txtNetTotalFromBP.Text = Val(objNode.InnerText)

                        ' Fills sprBPSetOff_Sheet1 at fixed positions: rows 3 to 7, columns 2 to
                        ' 4. It does not use ind, so changing that column has no effect here.
                        Case "BusSetoffCurrYr"
                            If objNode.HasChildNodes Then
                                For index1 As Integer = 0 To objNode.ChildNodes.Count - 1
                                    If objNode.ChildNodes(index1) IsNot Nothing Then
                                        Select Case objNode.ChildNodes(index1).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                ' Copied as raw text without Val, unlike the other
                                                ' set-off cells, so non-numeric or formatted content
                                                ' is shown exactly as read.
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = objNode.ChildNodes(index1).InnerText
                                            Case "SpeculativeInc"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index2 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index2).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                ' SpeculativeInc and SpecifiedInc share the same
                                                                ' three child names; the parent picks the row (4 or
                                                                ' 5), and the child picks column 2, 3 or 4.
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "SpecifiedInc"
                                                If objNode.ChildNodes(index1).HasChildNodes Then
                                                    For index2 As Integer = 0 To objNode.ChildNodes(index1).ChildNodes.Count - 1
                                                        Select Case objNode.ChildNodes(index1).ChildNodes(index2).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = Val(objNode.ChildNodes(index1).ChildNodes(index2).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' These two totals sit only in column 4, in rows 6 and
                                            ' 7; columns 2 and 3 of those rows are not written by
                                            ' this method.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 4).Text = Val(objNode.ChildNodes(index1).InnerText)
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 4).Text = Val(objNode.ChildNodes(index1).InnerText)
                                        End Select
                                    End If
                                Next
                            End If


                    End Select
                End If
            Next

        End If
    End Sub
End Class
