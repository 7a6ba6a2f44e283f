' Reads the business-profit schedule section of an XML document and copies the text of each
' recognised element into fixed cells of three grids on this form, then calls the btnBP1 click
' handler. A single method does the walk. It finds the first matching root node and visits the
' root's direct children by stripped name. For each known section it goes one to three levels
' deeper and maps each known leaf name to a hard-coded row and column of sprSchBP_Sheet1,
' sprBP1_Sheet1 or sprBPSetOff_Sheet1. Element names it does not know are ignored, and a repeated
' element overwrites the cell written by the earlier one.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the loaded document, the name prefix strVar, the root element's name without prefix,
    ''' and a namespace manager that must resolve the prefix in strVar. Neither ByRef argument is
    ''' reassigned here. Values are copied as text with no number parsing, except the row 77 figure,
    ''' which is also passed to txtNetTotalFromBP.
    ''' </summary>
    Private Sub ImportITR4ScheduleBP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' While this is in force, any runtime error makes execution continue at the next
        ' statement. Examples are an XPath error or a grid index out of range. A bad element
        ' therefore skips only its own assignment, and the import still runs to the end, including
        ' the click call.
        On Error Resume Next
        ' Column index shared by every sprSchBP_Sheet1 write below. Only the row picks the field,
        ' so every schedule value lands in column 5.
        Dim j As Integer = 5
        ' The // path searches all descendants of the document and returns only the first match.
        ' For example, strVar "p:" with RootNodeName "Root" gives "//p:Root". If nsmgr does not
        ' declare the prefix, the call raises an error, Resume Next skips the assignment, and
        ' RootNodeSI stays Nothing.
        Dim RootNodeSI As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' No matching root means nothing is imported and btnBP1_Click is not reached either.
        If RootNodeSI Is Nothing Then Exit Sub

        ' A root with no children skips the whole walk but still falls through to the btnBP1_Click
        ' call at the end, unlike the missing-root case above.
        If RootNodeSI.HasChildNodes = False Then
        Else
            ' These counters and the current child node are reused by every section. Each
            ' section's loop restarts Loop3 at 0, and each group block declares its own Loop4.
            Dim Loop2 As Integer
            Dim Loop3 As Integer
            Dim SINode As XmlNode
            ' Visits the root's direct children in document order. ChildNodes also holds
            ' non-element nodes such as comments, whose names begin with # and match no Case
            ' below.
            For Loop2 = 0 To RootNodeSI.ChildNodes.Count - 1
                SINode = RootNodeSI.ChildNodes.Item(Loop2)
                If SINode IsNot Nothing Then
                    ' Replace strips every occurrence of strVar from the name, not only a leading
                    ' one, so each Case label compares against the remaining local part. For
                    ' example, "p:SpecBusinessInc" becomes "SpecBusinessInc".
                    Select Case SINode.Name.Replace(strVar, "")
                        ' Largest section. Each direct child maps to one row in column j. The
                        ' grouped children are opened one level further, and their children get
                        ' rows of their own. These groups are IncRecCredPLOthHeadDtls, IncCredPL,
                        ' ExpDebToPLOthHeadDtls, DepreciationAllowITAct32, DeductUs35AC and
                        ' DeemedProfitBusUs. Rows 0, 9, 23, 45 and 52 are never written by this
                        ' section.
                        Case "BusinessIncOthThanSpec"
                            If SINode.HasChildNodes Then
                                ' Sibling order does not change the result, because each name
                                ' writes its own cell. Order matters only when a name repeats, and
                                ' then the last occurrence wins.
                                For Loop3 = 0 To SINode.ChildNodes.Count - 1
                                    If SINode.ChildNodes.Item(Loop3) IsNot Nothing Then
                                        Select Case SINode.ChildNodes.Item(Loop3).Name.Replace(strVar, "")
                                            Case "ProfBfrTaxPL"
                                                ' For a leaf element, InnerText is its text content
                                                ' and is stored unchanged. A group element matched
                                                ' here would instead yield the text of all its
                                                ' descendants run together.
                                                sprSchBP_Sheet1.Cells(1, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "NetPLFromSpecBus"
                                                sprSchBP_Sheet1.Cells(2, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "NetPLFromSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(3, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "IncRecCredPLOthHeadDtls"
                                                ' The four income-head children go to rows 4 to 7.
                                                ' The same four names under ExpDebToPLOthHeadDtls go
                                                ' to rows 15 to 18, so the parent element decides
                                                ' the row.
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    ' Children of the group are matched by stripped name
                                                    ' in the same way as the section children. Any name
                                                    ' outside the four Case labels is ignored.
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "Salary"
                                                                sprSchBP_Sheet1.Cells(4, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(5, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(6, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(7, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select

                                                    Next

                                                End If
                                            Case "PLUs44sChapXIIG"
                                                sprSchBP_Sheet1.Cells(8, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "IncCredPL"
                                                ' lrow is the next free row of sprBP1_Sheet1. It
                                                ' restarts at 0 each time an IncCredPL element is
                                                ' reached, so a second IncCredPL would overwrite the
                                                ' rows written by the first.
                                                Dim lrow As Integer
                                                lrow = 0
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    ' Walks the IncCredPL children. lrow is shared by
                                                    ' all of them and is not reset inside this loop, so
                                                    ' detail entries keep stacking downward.
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            ' FirmShareInc, AOPBOISharInc, OthExempInc and
                                                            ' TotExempIncPL fill rows 10 to 13 of the schedule
                                                            ' grid. OtherExmptIncDtls entries go to the separate
                                                            ' sprBP1 grid instead.
                                                            Case "FirmShareInc"
                                                                sprSchBP_Sheet1.Cells(10, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "AOPBOISharInc"
                                                                sprSchBP_Sheet1.Cells(11, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "OtherExmptIncDtls"
                                                                ' Each OtherExmptIncDtls element that has children
                                                                ' becomes one row of sprBP1_Sheet1, with the name in
                                                                ' column 0 and the amount in column 1. For example,
                                                                ' three such entries fill rows 0, 1 and 2. An entry
                                                                ' missing one of the two children leaves that cell
                                                                ' unchanged.
                                                                If SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).HasChildNodes Then
                                                                    Dim SINode_Loop4 As XmlNode
                                                                    SINode_Loop4 = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4)
                                                                    Dim Loop5 As Integer
                                                                    Dim OtherExmptInc As String
                                                                    ' SINode_Loop4 holds the current detail element so
                                                                    ' its children can be walked. This is the deepest
                                                                    ' level the method reads.
                                                                    For Loop5 = 0 To SINode_Loop4.ChildNodes.Count - 1
                                                                        OtherExmptInc = SINode_Loop4.ChildNodes.Item(Loop5).Name.Replace(strVar, "")
                                                                        Select Case OtherExmptInc
                                                                            Case "OperatingRevenueName"
                                                                                sprBP1_Sheet1.Cells(lrow, 0).Text = SINode_Loop4.ChildNodes.Item(Loop5).InnerText
                                                                            Case "OperatingRevenueAmt"
                                                                                sprBP1_Sheet1.Cells(lrow, 1).Text = SINode_Loop4.ChildNodes.Item(Loop5).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The row advances once per detail element, after
                                                                    ' both of its fields are read, even if neither child
                                                                    ' name matched. A detail element with no children
                                                                    ' does not advance it.
                                                                    lrow = lrow + 1
                                                                End If
                                                            Case "OthExempInc"
                                                                sprSchBP_Sheet1.Cells(12, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "TotExempIncPL"
                                                                sprSchBP_Sheet1.Cells(13, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalancePLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(14, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "ExpDebToPLOthHeadDtls"
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "Salary"
                                                                ' Same four names as the income-head group above,
                                                                ' shifted to rows 15 to 18.
                                                                sprSchBP_Sheet1.Cells(15, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "HouseProperty"
                                                                sprSchBP_Sheet1.Cells(16, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "CapitalGains"
                                                                sprSchBP_Sheet1.Cells(17, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "OtherSources"
                                                                sprSchBP_Sheet1.Cells(18, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next

                                                End If
                                            Case "ExpDebToPLExemptInc"
                                                sprSchBP_Sheet1.Cells(19, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "TotExpDebPL"
                                                sprSchBP_Sheet1.Cells(20, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AdjustedPLOthThanSpecBus"
                                                sprSchBP_Sheet1.Cells(21, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DepreciationDebPLCosAct"
                                                sprSchBP_Sheet1.Cells(22, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DepreciationAllowITAct32"
                                                ' The two depreciation sub-allowances and their
                                                ' total fill rows 24 to 26, in the order of the Case
                                                ' list rather than the XML order.
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "DepreciationAllowUs32_1_ii"
                                                                sprSchBP_Sheet1.Cells(24, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "DepreciationAllowUs32_1_i"
                                                                sprSchBP_Sheet1.Cells(25, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "TotDeprAllowITAct"
                                                                sprSchBP_Sheet1.Cells(26, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next

                                                End If
                                            ' Rows 27 to 44 come from single-value children copied
                                            ' straight across, one fixed row per name.
                                            Case "AdjustPLAfterDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(27, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDebPLDisallowUs36"
                                                sprSchBP_Sheet1.Cells(28, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDebPLDisallowUs37"
                                                sprSchBP_Sheet1.Cells(29, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDebPLDisallowUs40"
                                                sprSchBP_Sheet1.Cells(30, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDebPLDisallowUs40A"
                                                sprSchBP_Sheet1.Cells(31, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDebPLDisallowUs43B"
                                                sprSchBP_Sheet1.Cells(32, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "InterestDisAllowUs23SMEAct"
                                                sprSchBP_Sheet1.Cells(33, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeemIncUs41"
                                                sprSchBP_Sheet1.Cells(34, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeemIncUs3380HHD80IA"
                                                sprSchBP_Sheet1.Cells(35, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeemIncUs43CA"
                                                sprSchBP_Sheet1.Cells(36, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "OthItemDisallowUs28To44DA"
                                                sprSchBP_Sheet1.Cells(37, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AnyOthIncNotInclInExpDisallowPL"
                                                sprSchBP_Sheet1.Cells(38, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "TotAfterAddToPLDeprOthSpecInc"
                                                sprSchBP_Sheet1.Cells(39, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeductUs32_1_iii"
                                                sprSchBP_Sheet1.Cells(40, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeductUs32_AD"
                                                sprSchBP_Sheet1.Cells(41, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DebPLUs35ExcessAmt"
                                                sprSchBP_Sheet1.Cells(42, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDisallUs40NowAllow"
                                                sprSchBP_Sheet1.Cells(43, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AmtDisallUs43BNowAllow"
                                                sprSchBP_Sheet1.Cells(44, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeductUs35AC"
                                                ' The three 35AC amounts fill rows 46 to 48.
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "DebPL35ACAmt"
                                                                sprSchBP_Sheet1.Cells(46, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "AmtAllowUs35ACt"
                                                                sprSchBP_Sheet1.Cells(47, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "ExcessAmtDeduct35AC"
                                                                sprSchBP_Sheet1.Cells(48, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 49 to 51 follow the 35AC block and carry single
                                            ' values like the rows above them.
                                            Case "AnyOthAmtAllDeduct"
                                                sprSchBP_Sheet1.Cells(49, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "TotDeductionAmts"
                                                sprSchBP_Sheet1.Cells(50, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "PLAftAdjDedBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(51, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeemedProfitBusUs"
                                                ' The ten deemed-profit children fill rows 53 to 62
                                                ' in the order of the Case list. If a name repeats
                                                ' in the XML, the last one wins.
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "Section44AD"
                                                                sprSchBP_Sheet1.Cells(53, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44AE"
                                                                sprSchBP_Sheet1.Cells(54, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44B"
                                                                sprSchBP_Sheet1.Cells(55, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44BB"
                                                                sprSchBP_Sheet1.Cells(56, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44BBA"
                                                                sprSchBP_Sheet1.Cells(57, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44BBB"
                                                                sprSchBP_Sheet1.Cells(58, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44D"
                                                                sprSchBP_Sheet1.Cells(59, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "Section44DA"
                                                                sprSchBP_Sheet1.Cells(60, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "FirstSchTAct"
                                                                sprSchBP_Sheet1.Cells(61, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "TotDeemedProfitBusUs"
                                                                sprSchBP_Sheet1.Cells(62, j).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next

                                                End If
                                            ' Rows 63 and 64 are the last rows written by this
                                            ' section.
                                            Case "NetPLAftAdjBusOthThanSpec"
                                                sprSchBP_Sheet1.Cells(63, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "NetPLBusOthThanSpec7A7B7C"
                                                sprSchBP_Sheet1.Cells(64, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                        End Select

                                    End If
                                Next
                            End If
                        ' Second section, one level deep, writing rows 66 to 69 of column j.
                        Case "SpecBusinessInc"
                            If SINode.HasChildNodes Then
                                For Loop3 = 0 To SINode.ChildNodes.Count - 1
                                    If SINode.ChildNodes.Item(Loop3) IsNot Nothing Then
                                        Select Case SINode.ChildNodes.Item(Loop3).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecBus"
                                                sprSchBP_Sheet1.Cells(66, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AdditionUs28to44DA"
                                                sprSchBP_Sheet1.Cells(67, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeductUs28to44DA"
                                                sprSchBP_Sheet1.Cells(68, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AdjustedPLFrmSpecuBus"
                                                sprSchBP_Sheet1.Cells(69, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                        End Select

                                    End If
                                Next
                            End If
                        ' Third section, one level deep, writing rows 71 to 76 of column j. Rows
                        ' 65 and 70 are not written by either of these two sections.
                        Case "SpecifiedBusinessInc"
                            If SINode.HasChildNodes Then
                                For Loop3 = 0 To SINode.ChildNodes.Count - 1
                                    If SINode.ChildNodes.Item(Loop3) IsNot Nothing Then
                                        Select Case SINode.ChildNodes.Item(Loop3).Name.Replace(strVar, "")
                                            Case "NetPLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(71, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "AddSec28to44DA"
                                                sprSchBP_Sheet1.Cells(72, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DedSec28to44DAOTDedSec35AD"
                                                sprSchBP_Sheet1.Cells(73, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "ProfitLossSpecifiedBusiness"
                                                sprSchBP_Sheet1.Cells(74, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "DeductionUs35AD"
                                                sprSchBP_Sheet1.Cells(75, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "PLFrmSpecifiedBus"
                                                sprSchBP_Sheet1.Cells(76, j).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' A leaf read directly from the root's children. Its whole InnerText goes
                        ' to row 77, the highest schedule row written here.
                        Case "IncChrgUnHdProftGain"
                            sprSchBP_Sheet1.Cells(77, j).Text = SINode.InnerText
                            ' Val reads the leading number of the cell's Value and ignores the
                            ' rest. For example, "1500" gives 1500, "12abc" gives 12, and text
                            ' with no leading digits gives 0. The resulting Double is converted
                            ' back to text for the box. This is the only grid value the method
                            ' reads back.
                            txtNetTotalFromBP.Text = ((Val(sprSchBP_Sheet1.Cells(77, j).Value)))
                        ' The set-off section writes to sprBPSetOff_Sheet1 at fixed row and column
                        ' pairs, not column j. It writes row 3 column 3, rows 4 and 5 in columns 2
                        ' to 4, and column 4 of rows 6 and 7.
                        Case "BusSetoffCurrYr"
                            If SINode.HasChildNodes Then
                                For Loop3 = 0 To SINode.ChildNodes.Count - 1
                                    If SINode.ChildNodes.Item(Loop3) IsNot Nothing Then
                                        Select Case SINode.ChildNodes.Item(Loop3).Name.Replace(strVar, "")
                                            Case "LossSetOffOnBusLoss"
                                                sprBPSetOff_Sheet1.Cells(3, 3).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "SpeculativeInc"
                                                ' The speculative and specified blocks share the
                                                ' same three child names. The parent picks the row
                                                ' (4 for SpeculativeInc, 5 for SpecifiedInc), and
                                                ' the child name picks column 2, 3 or 4.
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(4, 2).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(4, 3).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(4, 4).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "SpecifiedInc"
                                                If SINode.ChildNodes.Item(Loop3).HasChildNodes Then
                                                    Dim Loop4 As Integer
                                                    Dim SCCaseNode As String
                                                    For Loop4 = 0 To SINode.ChildNodes.Item(Loop3).ChildNodes.Count - 1
                                                        SCCaseNode = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).Name.Replace(strVar, "")
                                                        Select Case SCCaseNode
                                                            Case "IncOfCurYrUnderThatHead"
                                                                sprBPSetOff_Sheet1.Cells(5, 2).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "BusLossSetoff"
                                                                sprBPSetOff_Sheet1.Cells(5, 3).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                            Case "IncOfCurYrAfterSetOff"
                                                                sprBPSetOff_Sheet1.Cells(5, 4).Text = SINode.ChildNodes.Item(Loop3).ChildNodes.Item(Loop4).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The total and the remaining figure go only to column
                                            ' 4, in rows 6 and 7.
                                            Case "TotLossSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(6, 4).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                            Case "LossRemainSetOffOnBus"
                                                sprBPSetOff_Sheet1.Cells(7, 4).Text = SINode.ChildNodes.Item(Loop3).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Runs after every section has been copied, passing a new Object as sender and a new
        ' EventArgs. On Error Resume Next is still active here. If the handler raises an error it
        ' does not catch itself, execution resumes at the next statement of this method.
        btnBP1_Click(New Object, New System.EventArgs)
    End Sub
End Class
