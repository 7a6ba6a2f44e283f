' Loads two schedules from an XML return into this form: the exempt-income schedule (ScheduleEI)
' and the pass-through-income schedule (SchedulePTI). Each element name has the prefix strVar
' removed before matching, so the same case labels work whatever prefix the document uses. Single
' ScheduleEI values go into text boxes. Its repeating groups fill sheet rows by position, and the
' sheets grow as rows are needed. SchedulePTI entries become one row for each nonzero income head,
' numbered by a single counter. Runtime errors are suppressed throughout, and the PTI sheet's
' change handler runs once the rows are loaded.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc is searched with XPath through nsmgr, so strVar must be a prefix that nsmgr can
    ''' resolve, or an empty prefix. RootNodeName plays no part in the lookups. Every value is
    ''' copied as raw InnerText, with no conversion or validation.
    ''' </summary>
    Private Sub ImportScheduleEI_PTI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a failing statement is skipped and the next one runs. A missing child
        ' node or a bad index therefore leaves that cell or box as it was and does not stop the
        ' import.
        On Error Resume Next
        Dim Iter As Integer = 0

        ' The "//" axis matches the first ScheduleEI element anywhere in the document. When none
        ' is found, the EI part is skipped but the PTI import below still runs.
        Dim ScheduleEINode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        If ScheduleEINode Is Nothing Then
        Else
            If ScheduleEINode.HasChildNodes Then
                For I = 0 To ScheduleEINode.ChildNodes.Count - 1
                    Dim ChildNode As XmlNode = ScheduleEINode.ChildNodes(I)
                    If Not ChildNode Is Nothing Then
                        ' Stripping strVar from the qualified name lets one set of unprefixed
                        ' labels match prefixed elements. Any element whose name is not listed is
                        ' ignored.
                        Select Case ChildNode.Name.Replace(strVar, "")
                            Case "InterestInc" '10
                                txtInterestExmptIncome.Text = ChildNode.InnerText
                            Case "DividendInc" '10A
                                txtDividendExmptIncome.Text = ChildNode.InnerText
                            Case "GrossAgriRecpt" '10B
                                txtGrossAgri.Text = ChildNode.InnerText
                            Case "ExpIncAgri" '10BA
                                txtExpenditureIncome.Text = ChildNode.InnerText
                            Case "UnabAgriLossPrev8" '10C
                                txtUnabsorbedAgriIncome.Text = ChildNode.InnerText
                            Case "NetAgriIncOrOthrIncRule7" '10CA
                                txtNetAgriIncome.Text = ChildNode.InnerText
                            ' Each child of ExcNetAgriInc is one land record and goes into row J
                            ' of the agricultural grid. Fields are matched by name, so they may
                            ' appear in any order inside a record.
                            Case "ExcNetAgriInc"
                                If ChildNode.HasChildNodes Then
                                    For J = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim ImpNode As XmlNode = ChildNode.ChildNodes(J)

                                        ' This keeps one spare row after the row being written.
                                        ' Example: with RowCount 1, J=0 gives 0 >= 0, so RowCount
                                        ' becomes 2 and row 0 is written; J=1 gives 1 >= 1, so
                                        ' RowCount becomes 3. Because J rises by one each pass,
                                        ' row J always exists before its cells are set.
                                        If J >= sprEIagri_Sheet1.RowCount - 1 Then sprEIagri_Sheet1.RowCount += 1

                                        For k = 0 To ImpNode.ChildNodes.Count - 1
                                            Select Case ImpNode.ChildNodes(k).Name.Replace(strVar, "")
                                                Case "NameOfDistrict"
                                                    sprEIagri_Sheet1.Cells(J, 0).Text = ImpNode.ChildNodes(k).InnerText
                                                Case "PinCode"
                                                    sprEIagri_Sheet1.Cells(J, 1).Text = ImpNode.ChildNodes(k).InnerText
                                                Case "MeasurementOfLand"
                                                    sprEIagri_Sheet1.Cells(J, 2).Text = ImpNode.ChildNodes(k).InnerText
                                                Case "AgriLandOwnedFlag"
                                                    ' The two flag columns are set through Value, not
                                                    ' Text. The raw InnerText is handed to the cell type
                                                    ' to interpret.
                                                    sprEIagri_Sheet1.Cells(J, 3).Value = ImpNode.ChildNodes(k).InnerText
                                                Case "AgriLandIrrigatedFlag"
                                                    sprEIagri_Sheet1.Cells(J, 4).Value = ImpNode.ChildNodes(k).InnerText
                                            End Select
                                        Next
                                    Next
                                End If

                            ' This uses the same positional row mapping and growth rule as the
                            ' agricultural grid. With no children, the loop body never runs, so
                            ' nothing is added.
                            Case "OthersInc"
                                For J = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ImpNode As XmlNode = ChildNode.ChildNodes(J)

                                    If J >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1

                                    For k = 0 To ImpNode.ChildNodes.Count - 1
                                        Select Case ImpNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "OthNatOfInc"
                                                sprOtherExemptDetails_Sheet1.Cells(J, 0).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "OthAmount"
                                                sprOtherExemptDetails_Sheet1.Cells(J, 1).Text = ImpNode.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next
                            Case "Others"
                                txtOtherExemptIncome.Text = ChildNode.InnerText
                            ' Each child becomes one row of the treaty grid, holding seven fields
                            ' in columns 0 to 6. HeadOfIncome and TRCFlag go through Value like
                            ' the flag columns above.
                            Case "IncNotChrgblAsPerDTAA"
                                For J = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ImpNode As XmlNode = ChildNode.ChildNodes(J)

                                    If J >= sprEmtDTAA_Sheet1.RowCount - 1 Then sprEmtDTAA_Sheet1.RowCount += 1

                                    For k = 0 To ImpNode.ChildNodes.Count - 1
                                        Select Case ImpNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "AmountOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(J, 0).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "NatureOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(J, 1).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "CountryName"
                                                sprEmtDTAA_Sheet1.Cells(J, 2).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "CountryCode"
                                                sprEmtDTAA_Sheet1.Cells(J, 3).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "ArticleOfDTAA"
                                                sprEmtDTAA_Sheet1.Cells(J, 4).Text = ImpNode.ChildNodes(k).InnerText
                                            Case "HeadOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(J, 5).Value = ImpNode.ChildNodes(k).InnerText
                                            Case "TRCFlag"
                                                sprEmtDTAA_Sheet1.Cells(J, 6).Value = ImpNode.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next

                            ' These totals are copied as given in the document and are not
                            ' recalculated from the grid rows filled above.
                            Case "IncNotChrgblToTax"
                                txtExemptDTAA.Text = ChildNode.InnerText
                            Case "PassThrIncNotChrgblTax"
                                txtExemptPass.Text = ChildNode.InnerText
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = ChildNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ' The variable is reused to hold the SchedulePTI node. If that node is absent, the sub
        ' exits here, and the change handler at the end is not called.
        ScheduleEINode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        If ScheduleEINode Is Nothing Then Exit Sub
        ' Slno is the next free row of the PTI sheet. It is shared by all SchedulePTIDtls entries
        ' and rises only when a row is actually written, so zero-valued heads leave no gaps.
        Dim Slno As Short = 0
        If ScheduleEINode.HasChildNodes Then
            For I = 0 To ScheduleEINode.ChildNodes.Count - 1
                Dim ChildNode As XmlNode = ScheduleEINode.ChildNodes(I)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' Each SchedulePTIDtls entry describes one business. Its income heads are
                        ' flattened into separate rows that repeat the business name and PAN.
                        Case "SchedulePTIDtls"
                            If ChildNode.HasChildNodes Then
                                ' This checks against the full RowCount, while the per-head checks
                                ' below use RowCount - 1. A row is therefore added here only when
                                ' Slno has already reached the end of the sheet.
                                If Slno >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1
                                ' Rows copy these values at the moment an income head is read.
                                ' BusinessName and BusinessPAN must come before the income
                                ' elements within an entry, or the rows get whatever value the
                                ' variables hold at that point.
                                Dim BusinessName As String, BusinessPan As String
                                For J = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ImpNode As XmlNode = ChildNode.ChildNodes(J)
                                    If Not ImpNode Is Nothing Then
                                        Select Case ImpNode.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                BusinessName = ImpNode.InnerText
                                            Case "BusinessPAN"
                                                BusinessPan = ImpNode.InnerText
                                            ' The sheet may grow here even when no row is written.
                                            ' Example: with RowCount 1 and Slno 0, the check 0 >=
                                            ' 0 raises RowCount to 2, and a zero amount then
                                            ' leaves Slno at 0.
                                            Case "IncFromHP"
                                                If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                ' Val reads only the leading numeric part of the
                                                ' text, so an empty or non-numeric first child
                                                ' counts as 0 and the head is skipped. The first
                                                ' child goes to column 4 and the second child to
                                                ' column 5.
                                                If Val(ImpNode.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                    sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                    sprPTI_Sheet1.Cells(Slno, 2).Text = "House Property"
                                                    sprPTI_Sheet1.Cells(Slno, 4).Text = ImpNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(Slno, 5).Text = ImpNode.ChildNodes(1).InnerText
                                                    Slno += 1
                                                End If
                                            ' The capital-gains node holds short-term and
                                            ' long-term sub-elements. Each has the same two-amount
                                            ' layout as IncFromHP and becomes its own row when its
                                            ' first amount is nonzero.
                                            Case "CapitalGainsPTI"
                                                If ChildNode.HasChildNodes Then
                                                    For k = 0 To ImpNode.ChildNodes.Count - 1
                                                        Dim CapNode As XmlNode = ImpNode.ChildNodes(k)
                                                        If Not ImpNode Is Nothing Then
                                                            Select Case CapNode.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(CapNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                                        sprPTI_Sheet1.Cells(Slno, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(Slno, 4).Text = CapNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(Slno, 5).Text = CapNode.ChildNodes(1).InnerText
                                                                        Slno += 1
                                                                    End If
                                                                ' Example: with Slno 1 and RowCount 2, the check 1
                                                                ' >= 1 raises RowCount to 3. A long-term first
                                                                ' amount of 5000 then fills row 1 with the label
                                                                ' "Long Term Capital Gain", and Slno becomes 2.
                                                                Case "LongTermCG"
                                                                    If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(CapNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                                        sprPTI_Sheet1.Cells(Slno, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(Slno, 4).Text = CapNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(Slno, 5).Text = CapNode.ChildNodes(1).InnerText
                                                                        Slno += 1
                                                                    End If

                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Claimed-income sub-elements come in two shapes.
                                            ' Sec23FBB has two amounts directly, while the section
                                            ' B and section C details wrap their amounts one level
                                            ' deeper.
                                            Case "IncClmdPTI"
                                                If ChildNode.HasChildNodes Then
                                                    For k = 0 To ImpNode.ChildNodes.Count - 1
                                                        Dim IncNode As XmlNode = ImpNode.ChildNodes(k)
                                                        If Not ImpNode Is Nothing Then
                                                            Select Case IncNode.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(IncNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                                        sprPTI_Sheet1.Cells(Slno, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(Slno, 4).Text = IncNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(Slno, 5).Text = IncNode.ChildNodes(1).InnerText
                                                                        Slno += 1
                                                                    End If
                                                                ' For the section details, the first child of
                                                                ' IncNode is text copied to column 3. The second
                                                                ' child holds the two amounts, and the nonzero test
                                                                ' applies to its first child.
                                                                Case "SecBIncExmptDtl"
                                                                    If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If IncNode.HasChildNodes Then
                                                                        ' Taken by position, so the amounts must be the
                                                                        ' second child of IncNode. A missing or differently
                                                                        ' ordered child leads to a failure that Resume Next
                                                                        ' skips.
                                                                        Dim ChildNode2 As XmlNode = IncNode.ChildNodes(1)
                                                                        If Val(ChildNode2.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(Slno, 4).Text = ChildNode2.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(Slno, 5).Text = ChildNode2.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                                            sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                                            sprPTI_Sheet1.Cells(Slno, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' Column 3 is written only for the section B and C
                                                                            ' rows. Rows for other heads leave it as it was.
                                                                            sprPTI_Sheet1.Cells(Slno, 3).Text = IncNode.ChildNodes(0).InnerText
                                                                            Slno += 1
                                                                        End If
                                                                    End If
                                                                Case "SecCIncExmptDtl"
                                                                    If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If IncNode.HasChildNodes Then
                                                                        Dim ChildNode2 As XmlNode = IncNode.ChildNodes(1)
                                                                        If Val(ChildNode2.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(Slno, 4).Text = ChildNode2.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(Slno, 5).Text = ChildNode2.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                                            sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                                            sprPTI_Sheet1.Cells(Slno, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(Slno, 3).Text = IncNode.ChildNodes(0).InnerText
                                                                            Slno += 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' This follows the same two-amount rule as IncFromHP:
                                            ' a row labelled "Other Sources" is written only when
                                            ' the first amount is nonzero.
                                            Case "IncOthSrc"
                                                If Slno >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(ImpNode.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(Slno, 0).Text = BusinessName
                                                    sprPTI_Sheet1.Cells(Slno, 1).Text = BusinessPan
                                                    sprPTI_Sheet1.Cells(Slno, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(Slno, 4).Text = ImpNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(Slno, 5).Text = ImpNode.ChildNodes(1).InnerText
                                                    Slno += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The sheet's change handler is called directly with Nothing for both sender and event
        ' arguments, so whatever it does after edits runs once over the loaded rows. It must
        ' handle missing arguments.
        sprPTI_Change(Nothing, Nothing)
    End Sub
End Class
