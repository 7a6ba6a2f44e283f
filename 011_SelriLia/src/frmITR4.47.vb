' Copies the business-income schedule from an XML return document into the form's grids. The
' method finds one root element, walks its direct children and, for each child name it recognises,
' writes the element's text into a fixed cell. Most values go to column 5 of sprSchBP_Sheet1.
' Repeated exempt-income entries fill successive rows of sprBP1_Sheet1, and current-year set-off
' figures go to sprBPSetOff_Sheet1. The caller must pass a namespace manager that resolves the
' prefix carried in strVar. Once the grids are filled, btnBP1_Click is called so the form can act
' on the imported values.
Imports System.Xml
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName to build the XPath query, and it is also removed from
    ''' every element name before matching. The method reads XmlDoc and nsmgr but never reassigns
    ''' them, so passing them ByRef has no effect on the caller's variables. Its only outputs are
    ''' the grid cells, txtNetTotalFromBP and the closing handler call.
    ''' </summary>
    Private Sub ImportITR4ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as a bad XPath, a missing namespace prefix or an out-of-range
        ' cell, skips only the failing statement and execution moves on. A malformed section
        ' therefore leaves some cells unchanged and does not stop the rest of the import.
        On Error Resume Next

        Dim XmlRoot As XmlNode

        ' This is the column index used for every write to sprSchBP_Sheet1 in this method. The
        ' first index of Cells changes with each field and sets that field's fixed row, so all
        ' values of this schedule land in one column.
        Dim RCount As Integer = 5
        ' The leading "//" searches the whole document for a descendant, and SelectSingleNode
        ' returns only the first match. If the query throws, for example because the prefix is not
        ' defined in nsmgr, the error is skipped and XmlRoot keeps its default of Nothing.
        XmlRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing root ends the method here, before btnBP1_Click is reached. In that case no
        ' grid cell or text box is touched.
        If XmlRoot Is Nothing Then
            Exit Sub
        End If
        ' Only direct children of the root are examined. Each recognised name writes to a fixed
        ' cell, so element order does not matter, but if the same name appears twice the later
        ' value overwrites the earlier one.
        If XmlRoot.HasChildNodes Then
            Dim XmlNodeName As XmlNode
            For i As Integer = 0 To XmlRoot.ChildNodes.Count - 1
                XmlNodeName = CType(XmlRoot.ChildNodes(i), XmlNode)
                If XmlNodeName Is Nothing Then
                Else
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, and the result must match a case label exactly. Any child whose name
                    ' matches no label is ignored.
                    Select Case XmlNodeName.Name.Replace(strVar, "")
                        ' This section fills rows 1 to 63 of the schedule column. Rows 9, 23, 44,
                        ' 51 and 64 are never written by this method, so they keep whatever they
                        ' held before the import.
                        Case "BusinessIncOthThanSpec"
                            If XmlNodeName.HasChildNodes Then
                                For j As Integer = 0 To XmlNodeName.ChildNodes.Count - 1
                                    If XmlNodeName.ChildNodes(j) Is Nothing Then
                                    Else
                                        Select Case XmlNodeName.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' InnerText is copied as a string without parsing or
                                                ' checking that it is a number. For an element with
                                                ' nested children, InnerText joins all of its
                                                ' descendant text together.
                                                sprSchBP_Sheet1.Cells(1, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "NetPLFromSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' Each of the four named heads in this group writes to
                                            ' rows 4 to 7. The same head names appear again under
                                            ' ExpDebToPLOthHeadDtls, where they map to rows 15 to
                                            ' 18, so the parent element decides which row is used.
                                            Case "IncRecCredPLOthHeadDtls"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        ' The grandchildren are not checked for Nothing,
                                                        ' unlike the outer loops. Any name outside the four
                                                        ' listed heads is ignored.
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' This value goes to row 8, straight after the four
                                            ' income heads in rows 4 to 7.
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(8, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' p counts entries written to sprBP1_Sheet1 and
                                            ' restarts at row 0 each time an IncCredPL element is
                                            ' found. A second IncCredPL element would therefore
                                            ' overwrite the list from its first row.
                                            Case "IncCredPL"
                                                Dim p As Integer = 0
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(10, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(11, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            ' Each OtherExmptIncDtls element is one entry: its
                                                            ' name goes to column 0 and its amount to column 1
                                                            ' of row p. For example, three such entries fill
                                                            ' rows 0, 1 and 2. An entry missing one of the two
                                                            ' children leaves that cell as it was.
                                                            Case "OtherExmptIncDtls"
                                                                If XmlNodeName.ChildNodes(j).ChildNodes(k).HasChildNodes Then
                                                                    Dim XmlNode As XmlNode = XmlNodeName.ChildNodes(j).ChildNodes(k)
                                                                    For i1 As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                                                        ' The entry's children are matched by name, so the
                                                                        ' name and amount may appear in either order within
                                                                        ' an entry.
                                                                        Select Case XmlNode.ChildNodes(i1).Name.Replace(strVar, "")
                                                                            Case "OperatingRevenueName"
                                                                                sprBP1_Sheet1.Cells(p, 0).Text = XmlNode.ChildNodes(i1).InnerText

                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(p, 1).Text = XmlNode.ChildNodes(i1).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The row counter moves forward only for entries
                                                                    ' that have child nodes. An empty OtherExmptIncDtls
                                                                    ' element therefore does not use up a row.
                                                                    p = p + 1
                                                                End If

                                                            ' These two totals come from the same IncCredPL
                                                            ' group as the firm and association shares. They
                                                            ' fill rows 12 and 13, continuing after rows 10 and
                                                            ' 11.
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(12, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(13, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next

                                                End If

                                            ' This balance goes to row 14, between the
                                            ' exempt-income rows above and the expense rows that
                                            ' start at 15.
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(14, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' The same head names used for credited income are
                                            ' reused here for debited expenses, but they map to
                                            ' rows 15 to 18 instead of 4 to 7.
                                            Case "ExpDebToPLOthHeadDtls"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(15, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(16, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(17, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(18, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next

                                                End If

                                            ' Rows 19 to 22 hold the exempt-income expenses, the
                                            ' total expenses, the adjusted figure and the book
                                            ' depreciation.
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(19, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(20, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(21, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(22, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' Select Case compares whole strings, so
                                            ' "DepreciationAllowUs32_1_ii" never matches the "_i"
                                            ' label. The "_ii" value goes to row 24, the "_i"
                                            ' value to row 25 and the total to row 26.
                                            Case "DepreciationAllowITAct32"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(24, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(25, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(26, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' Rows 27 to 43 come from single-value children, one
                                            ' row each. None of them has nested elements.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(27, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(28, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(29, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(30, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(31, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(32, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(33, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(34, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(35, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(36, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(37, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(38, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(39, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(40, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(41, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(42, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(43, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' The three amounts of this group fill rows 45 to 47.
                                            ' Row 44 above them is left untouched.
                                            Case "DeductUs35AC"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(45, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(46, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(47, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' These three values fill rows 48 to 50. Row 51 is
                                            ' skipped before the deemed-profit block begins.
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(48, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(49, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(50, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            ' The deemed-profit children, one per named section
                                            ' plus a total, fill rows 52 to 61 in order. Any child
                                            ' with another name is ignored.
                                            Case "DeemedProfitBusUs"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(52, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(53, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(54, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(55, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(56, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(57, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(58, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(59, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(60, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(61, RCount).Text = XmlNodeName.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' These two net figures fill rows 62 and 63 and close
                                            ' the non-specified business section.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(62, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(63, RCount).Text = XmlNodeName.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' This section is a sibling of BusinessIncOthThanSpec under the root and
                        ' fills rows 65 to 68.
                        Case "SpecBusinessInc"
                            If XmlNodeName.HasChildNodes Then
                                For j As Integer = 0 To XmlNodeName.ChildNodes.Count - 1
                                    If XmlNodeName.ChildNodes(j) Is Nothing Then
                                    Else
                                        Select Case XmlNodeName.ChildNodes(j).Name.Replace(strVar, "")
                                            ' This label, "NetPLFrmSpecBus", is spelled
                                            ' differently from "NetPLFromSpecBus" inside
                                            ' BusinessIncOthThanSpec. The two write to different
                                            ' rows (65 and 2) and never collide.
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(65, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(66, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(67, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(68, RCount).Text = XmlNodeName.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' This section fills rows 70 to 75. Row 69 is not written by this method.
                        Case "SpecifiedBusinessInc"
                            If XmlNodeName.HasChildNodes Then
                                For j As Integer = 0 To XmlNodeName.ChildNodes.Count - 1
                                    If XmlNodeName.ChildNodes(j) Is Nothing Then
                                    Else
                                        Select Case XmlNodeName.ChildNodes(j).Name.Replace(strVar, "")
                                            ' This label, "NetPLFrmSpecifiedBus", differs from
                                            ' "NetPLFromSpecifiedBus" used in the first section.
                                            ' It writes to row 70, while the other goes to row 3.
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(70, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(71, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(72, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(73, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "DeductionUs35AD"
                                                sprSchBP_Sheet1.Cells(74, RCount).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "PLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(75, RCount).Text = XmlNodeName.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' This is a direct child of the root with no nested fields, so its whole
                        ' text is copied to row 76.
                        Case "IncChrgUnHdProftGain"
                            sprSchBP_Sheet1.Cells(76, RCount).Text = XmlNodeName.InnerText
                            ' The text box is filled from the grid cell, not from the XML node.
                            ' Whatever text the cell holds after the write is what appears in the
                            ' box.
                            txtNetTotalFromBP.Text = sprSchBP_Sheet1.Cells(76, RCount).Text

                        ' The set-off figures go to fixed coordinates in sprBPSetOff_Sheet1 rather
                        ' than to column RCount. The first value goes to row 3, column 3. The
                        ' speculative and specified groups fill columns 2 to 4 of rows 4 and 5,
                        ' and the two totals go to column 4 of rows 6 and 7.
                        Case "BusSetoffCurrYr"
                            If XmlNodeName.HasChildNodes Then
                                For j As Integer = 0 To XmlNodeName.ChildNodes.Count - 1
                                    If XmlNodeName.ChildNodes(j) Is Nothing Then
                                    Else
                                        Select Case XmlNodeName.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "SpeculativeInc"
                                                ' For example, a SpeculativeInc element with
                                                ' children IncOfCurYrUnderThatHead, BusLossSetoff
                                                ' and IncOfCurYrAfterSetOff fills cells (4,2), (4,3)
                                                ' and (4,4) of the set-off grid.
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For i1 As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(i1).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' SpecifiedInc uses the same three child names as
                                            ' SpeculativeInc. Only the parent element moves the
                                            ' values from row 4 to row 5.
                                            Case "SpecifiedInc"
                                                If XmlNodeName.ChildNodes(j).HasChildNodes Then
                                                    For i1 As Integer = 0 To XmlNodeName.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case XmlNodeName.ChildNodes(j).ChildNodes(i1).Name.Replace(strVar, "")
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = XmlNodeName.ChildNodes(j).ChildNodes(i1).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' Both totals are written to column 4, the same column
                                            ' that holds the after-set-off amounts in rows 4 and
                                            ' 5.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 4).Text = XmlNodeName.ChildNodes(j).InnerText

                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 4).Text = XmlNodeName.ChildNodes(j).InnerText

                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The click handler is called directly with a new plain Object as the sender and an empty
        ' EventArgs. It therefore receives no reference to the button, and it runs after all
        ' sections have been processed, including any that failed under Resume Next.
        btnBP1_Click(New Object, New System.EventArgs)
    End Sub

End Class
