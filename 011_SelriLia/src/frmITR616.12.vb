' These routines copy schedule sections from a loaded tax-return XML document into this form's
' spread sheets and text boxes. Each one receives the document, a prefix strVar and a namespace
' manager. It looks up the first element at any depth named strVar plus a schedule name, leaves at
' once if there is none, and then dispatches on child names after removing strVar from them.
' ImportScheduleVIA fills the deduction grid in two passes: the second pass only finds rows the
' first pass already wrote, so it depends on UsrDeductUndChapVIA coming before DeductUndChapVIA in
' the XML. Every routine except ImportScheduleSI runs under On Error Resume Next, so a failing
' statement is skipped and the import carries on.
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml
Imports FarPoint.Win.Spread
Imports System

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one row of sprIncChargebleIT3 for each SplCodeRateTax element that has children,
    ''' using k as the next free row. This routine has no error handler, so a failure here goes back
    ''' to the caller.
    ''' </summary>
    Private Sub ImportScheduleSI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim NodeList_Schedule As XmlNode
        Dim ChildNode_Schedule As Xml.XmlNode

        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match. For example, strVar "ITRForm:" builds "//ITRForm:ScheduleSI", and nsmgr
        ' must map that prefix or the query fails.
        NodeList_Schedule = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        If NodeList_Schedule Is Nothing Then Exit Sub
        If NodeList_Schedule.HasChildNodes Then
            Dim k As Integer = 0
            For j As Integer = 0 To NodeList_Schedule.ChildNodes.Count - 1
                ChildNode_Schedule = NodeList_Schedule.ChildNodes.Item(j)
                If Not ChildNode_Schedule Is Nothing Then
                    ' Replace removes strVar wherever it appears in the name, so "ITRForm:SecCode"
                    ' becomes "SecCode". With an empty strVar the names are compared unchanged.
                    Select Case ChildNode_Schedule.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If ChildNode_Schedule.HasChildNodes Then
                                ' k grows by at most one per element, so adding a single row is
                                ' enough to keep Cells(k, …) in range. Rows past the last imported
                                ' one keep whatever they held before.
                                If k >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1
                                Dim ChildNode_SchdDetails As Xml.XmlNode
                                For i As Integer = 0 To ChildNode_Schedule.ChildNodes.Count - 1
                                    ChildNode_SchdDetails = ChildNode_Schedule.ChildNodes.Item(i)
                                    If Not ChildNode_SchdDetails Is Nothing Then
                                        Select Case ChildNode_SchdDetails.Name.Replace(strVar, "")
                                            Case "SecCode"
                                                sprIncChargebleIT3_Sheet1.Cells(k, 0).Text = GetOSText(ChildNode_SchdDetails.InnerText)
                                            Case "SplRatePercent"
                                                ' The XML holds a whole percentage and the cell
                                                ' stores a fraction, so "30" becomes 0.3. Val reads
                                                ' the leading numeric part and gives 0 for empty or
                                                ' non-numeric text.
                                                sprIncChargebleIT3_Sheet1.Cells(k, 1).Value = Val(ChildNode_SchdDetails.InnerText) / 100
                                            Case "SplRateInc"
                                                sprIncChargebleIT3_Sheet1.Cells(k, 2).Value = Val(ChildNode_SchdDetails.InnerText)
                                            Case "SplRateIncTax"
                                                sprIncChargebleIT3_Sheet1.Cells(k, 3).Value = Val(ChildNode_SchdDetails.InnerText)
                                        End Select
                                    End If
                                Next
                                ' The row advances only after a SplCodeRateTax element that has
                                ' children, so empty elements do not use up a row.
                                k = k + 1
                            End If
                        Case "TotSplRateIncTax"
                            ' The total is copied as raw text and is not passed through Val.
                            txtSchdSITotal.Text = ChildNode_Schedule.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other routines, this one takes its section name from RootNodeName.
    ''' UsrDeductUndChapVIA creates one row per claimed deduction with its label and amount.
    ''' DeductUndChapVIA then puts the allowed amount in column 2 of the row with the same label.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim NodeList_Schedule As XmlNode
        Dim ChildNode_Schedule As Xml.XmlNode
        ' Counts the rows written by the claimed-amount pass, starting at the top of sprDeduction.
        Dim Rownum As Integer = 0

        NodeList_Schedule = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If NodeList_Schedule Is Nothing Then Exit Sub
        If NodeList_Schedule.HasChildNodes Then
            For i As Integer = 0 To NodeList_Schedule.ChildNodes.Count - 1
                ChildNode_Schedule = NodeList_Schedule.ChildNodes.Item(i)
                If Not ChildNode_Schedule Is Nothing Then
                    Select Case ChildNode_Schedule.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If ChildNode_Schedule.HasChildNodes Then
                                For j As Integer = 0 To ChildNode_Schedule.ChildNodes.Count - 1

                                    ' A child becomes a row only if its text is not empty and it
                                    ' is not one of the three total elements. Those totals are
                                    ' compared with their full prefixed names, not stripped ones.
                                    ' VB's And evaluates every operand, so all four tests always
                                    ' run.
                                    If ChildNode_Schedule.ChildNodes.Item(j).InnerText <> "" And ChildNode_Schedule.ChildNodes.Item(j).Name <> strVar & "TotalChapVIADeductions" And ChildNode_Schedule.ChildNodes.Item(j).Name <> strVar & "TotPartBchapterVIA" And ChildNode_Schedule.ChildNodes.Item(j).Name <> strVar & "TotPartCchapterVIA" Then
                                        If Rownum >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' The label strips the literal text "ITRForm:Section"
                                        ' whatever strVar is, so "ITRForm:Section80C" is stored as
                                        ' "80C". The second pass matches rows on this same
                                        ' stripped form.
                                        sprDeduction_Sheet1.Cells(Rownum, 0).Text = ChildNode_Schedule.ChildNodes.Item(j).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(Rownum, 1).Value = Val(ChildNode_Schedule.ChildNodes.Item(j).InnerText)
                                        Rownum = Rownum + 1
                                    ElseIf ChildNode_Schedule.ChildNodes.Item(j).Name = strVar & "TotalChapVIADeductions" Then
                                        ' Only TotalChapVIADeductions is shown in a text box.
                                        ' TotPartBchapterVIA and TotPartCchapterVIA are neither
                                        ' added as rows nor displayed.
                                        txtTotalDeduction.Text = ChildNode_Schedule.ChildNodes.Item(j).InnerText
                                    End If
                                Next
                            End If
                        Case "DeductUndChapVIA"
                            If ChildNode_Schedule.HasChildNodes Then
                                For k As Integer = 0 To ChildNode_Schedule.ChildNodes.Count - 1
                                    If ChildNode_Schedule.ChildNodes(k).InnerText <> "" And ChildNode_Schedule.ChildNodes.Item(k).Name <> strVar & "TotalChapVIADeductions" And ChildNode_Schedule.ChildNodes.Item(k).Name <> strVar & "TotPartBchapterVIA" And ChildNode_Schedule.ChildNodes.Item(k).Name <> strVar & "TotPartCchapterVIA" Then
                                        ' Allowed amounts of zero, or ones that Val cannot read,
                                        ' are skipped, so column 2 of that row keeps its previous
                                        ' value.
                                        If Val(ChildNode_Schedule.ChildNodes.Item(k).InnerText) > 0 Then
                                            ' A linear search over the filled rows, where the
                                            ' first row with a matching label wins. For example,
                                            ' "ITRForm:Section80D" with text "25000" finds the row
                                            ' labelled "80D" and sets its column 2 to 25000. If no
                                            ' row matches, the value is dropped.
                                            For l As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(l, 0).Text = ChildNode_Schedule.ChildNodes.Item(k).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(l, 2).Value = Val(ChildNode_Schedule.ChildNodes.Item(k).InnerText)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    ElseIf ChildNode_Schedule.ChildNodes.Item(k).Name = strVar & "TotalChapVIADeductions" Then
                                        ' The allowable total is copied as raw text, separately
                                        ' from the claimed total in txtTotalDeduction.
                                        txtTotalDedcuctionAllowable.Text = ChildNode_Schedule.ChildNodes.Item(k).InnerText
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If
        ' Calls the grid's Change handler directly, with a placeholder sender and event arguments
        ' for cell (0, 0). Its processing then runs once after the bulk load, as if that cell had
        ' been edited.
        sprDeduction_Change(New Object, New ChangeEventArgs(New SpreadView(sprDeduction), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills column 3 of spr80ICIE at fixed row positions: Sikkim 0, Himachal 1, Uttaranchal 2, the
    ''' seven north-east states 4 to 10, the north-east total 11 and the schedule total 12. Row 3 is
    ''' never written.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim DeductionSubNodeList_Schedule As XmlNode
        Dim DeductionSubChildNode_Schedule As XmlNode
        Dim ChildNode_Schedule As Xml.XmlNode

        DeductionSubNodeList_Schedule = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        If DeductionSubNodeList_Schedule Is Nothing Then Exit Sub
        If DeductionSubNodeList_Schedule.HasChildNodes Then
            For i As Integer = 0 To DeductionSubNodeList_Schedule.ChildNodes.Count - 1
                DeductionSubChildNode_Schedule = DeductionSubNodeList_Schedule.ChildNodes.Item(i)
                If Not DeductionSubChildNode_Schedule Is Nothing Then
                    Select Case DeductionSubChildNode_Schedule.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"

                        Case "DeductInSikkim_Und"
                            ' Each per-state amount is read from the first child of the element's
                            ' second child. If that path is missing, the indexing fails, On Error
                            ' Resume Next skips the assignment, and the cell keeps its old value.
                            spr80ICIE_Sheet1.Cells(0, 3).Value = Val(DeductionSubChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Value = Val(DeductionSubChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Value = Val(DeductionSubChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                        Case "DeductInNorthEast"
                            ' The north-east states sit one level deeper, inside
                            ' DeductInNorthEast, and are matched by name within it.
                            If DeductionSubChildNode_Schedule.HasChildNodes Then
                                For k As Integer = 0 To DeductionSubChildNode_Schedule.ChildNodes.Count - 1
                                    ChildNode_Schedule = DeductionSubChildNode_Schedule.ChildNodes.Item(k)
                                    If Not ChildNode_Schedule Is Nothing Then
                                        Select Case ChildNode_Schedule.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                ' This uses the same second-child, first-child path
                                                ' as the top-level states. Only the target row
                                                ' differs for each state.
                                                spr80ICIE_Sheet1.Cells(4, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Value = Val(ChildNode_Schedule.ChildNodes.Item(1).ChildNodes.Item(0).InnerText)
                                            Case "TotDeductInNorthEast"
                                                ' The north-east total is read from the element's
                                                ' own text, not from a nested child.
                                                spr80ICIE_Sheet1.Cells(11, 3).Value = Val(ChildNode_Schedule.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            ' The grand total of the schedule is read directly from the element's
                            ' text into the last fixed row.
                            spr80ICIE_Sheet1.Cells(12, 3).Value = Val(DeductionSubChildNode_Schedule.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks Schedule10A, then DeductSEZ, DedUs10Detail, Undertaking and DedFromUndertakingWithAy.
    ''' Each DedFromUndertakingWithAy element supplies one row of sprSch10A, taking the text of its
    ''' first two children. TotalDedUs10Sub, which sits beside Undertaking, goes into
    ''' txtTotalSch10A.
    ''' </summary>
    Private Sub ImportSchedule10A(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim DeductionSubNodeList_Schedule As XmlNode
        Dim DeductionSubChildNode_Schedule As XmlNode
        Dim ChildNode_Schedule As Xml.XmlNode
        Dim Rowindex As Integer = 1

        DeductionSubNodeList_Schedule = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10A", nsmgr)
        If DeductionSubNodeList_Schedule Is Nothing Then Exit Sub
        If DeductionSubNodeList_Schedule.HasChildNodes Then
            For i As Integer = 0 To DeductionSubNodeList_Schedule.ChildNodes.Count - 1
                DeductionSubChildNode_Schedule = DeductionSubNodeList_Schedule.ChildNodes.Item(i)
                If Not DeductionSubChildNode_Schedule Is Nothing Then
                    Select Case DeductionSubChildNode_Schedule.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If DeductionSubChildNode_Schedule.HasChildNodes Then
                                For k As Integer = 0 To DeductionSubChildNode_Schedule.ChildNodes.Count - 1
                                    ChildNode_Schedule = DeductionSubChildNode_Schedule.ChildNodes.Item(k)
                                    If Not ChildNode_Schedule Is Nothing Then
                                        Select Case ChildNode_Schedule.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If ChildNode_Schedule.HasChildNodes Then
                                                    Dim ChildNode_SchdDetails As Xml.XmlNode
                                                    For o As Integer = 0 To ChildNode_Schedule.ChildNodes.Count - 1
                                                        ChildNode_SchdDetails = ChildNode_Schedule.ChildNodes.Item(o)
                                                        Select Case ChildNode_SchdDetails.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ChildNode_SchdDetails.HasChildNodes Then
                                                                    Dim ChildNode_DedDetails As Xml.XmlNode
                                                                    ' The sheet is resized to the exact number of
                                                                    ' Undertaking children only when there are more than
                                                                    ' three. With three or fewer, the existing rows are
                                                                    ' reused, and a write to a row that does not exist
                                                                    ' is skipped by the error handler.
                                                                    If ChildNode_SchdDetails.ChildNodes.Count > 3 Then
                                                                        sprSch10A_Sheet1.RowCount = ChildNode_SchdDetails.ChildNodes.Count
                                                                    End If
                                                                    ' The row index is the child's position j, not a
                                                                    ' count of matched children. Any other element among
                                                                    ' the children therefore leaves an empty row at its
                                                                    ' position.
                                                                    For j As Integer = 0 To ChildNode_SchdDetails.ChildNodes.Count - 1
                                                                        ChildNode_DedDetails = ChildNode_SchdDetails.ChildNodes.Item(j)
                                                                        If Not ChildNode_DedDetails Is Nothing Then
                                                                            Select Case ChildNode_DedDetails.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' Both columns are copied as text without parsing:
                                                                                    ' column 0 comes from child 0 and column 1 from
                                                                                    ' child 1 of the entry.
                                                                                    sprSch10A_Sheet1.Cells(j, 0).Text = ChildNode_DedDetails.ChildNodes.Item(0).InnerText
                                                                                    sprSch10A_Sheet1.Cells(j, 1).Text = ChildNode_DedDetails.ChildNodes.Item(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' The total is taken as raw text from the sibling
                                                                ' that follows the Undertaking entries.
                                                                txtTotalSch10A.Text = ChildNode_SchdDetails.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Follows the same path and layout as ImportSchedule10A, but reads the element named strVar
    ''' plus "Schedule10AA" and writes to sprSch10AA and txtTotalSch10AA. It too expects DeductSEZ
    ''' and DedUs10Detail inside the schedule.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim DeductionSubNodeList_Schedule As XmlNode
        Dim DeductionSubChildNode_Schedule As XmlNode
        Dim ChildNode_Schedule As Xml.XmlNode
        Dim Rowindex As Integer = 1

        DeductionSubNodeList_Schedule = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If DeductionSubNodeList_Schedule Is Nothing Then Exit Sub
        If DeductionSubNodeList_Schedule.HasChildNodes Then
            For i As Integer = 0 To DeductionSubNodeList_Schedule.ChildNodes.Count - 1
                DeductionSubChildNode_Schedule = DeductionSubNodeList_Schedule.ChildNodes.Item(i)
                If Not DeductionSubChildNode_Schedule Is Nothing Then
                    Select Case DeductionSubChildNode_Schedule.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If DeductionSubChildNode_Schedule.HasChildNodes Then
                                For k As Integer = 0 To DeductionSubChildNode_Schedule.ChildNodes.Count - 1
                                    ChildNode_Schedule = DeductionSubChildNode_Schedule.ChildNodes.Item(k)
                                    If Not ChildNode_Schedule Is Nothing Then
                                        Select Case ChildNode_Schedule.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If ChildNode_Schedule.HasChildNodes Then
                                                    Dim ChildNode_SchdDetails As Xml.XmlNode
                                                    For o As Integer = 0 To ChildNode_Schedule.ChildNodes.Count - 1
                                                        ChildNode_SchdDetails = ChildNode_Schedule.ChildNodes.Item(o)
                                                        Select Case ChildNode_SchdDetails.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ChildNode_SchdDetails.HasChildNodes Then
                                                                    Dim ChildNode_DedDetails As Xml.XmlNode
                                                                    ' As in Schedule 10A, the row count is set from the
                                                                    ' number of Undertaking children only when there are
                                                                    ' more than three. Smaller sets reuse the sheet's
                                                                    ' current rows.
                                                                    If ChildNode_SchdDetails.ChildNodes.Count > 3 Then
                                                                        sprSch10AA_Sheet1.RowCount = ChildNode_SchdDetails.ChildNodes.Count
                                                                    End If
                                                                    For j As Integer = 0 To ChildNode_SchdDetails.ChildNodes.Count - 1
                                                                        ChildNode_DedDetails = ChildNode_SchdDetails.ChildNodes.Item(j)
                                                                        If Not ChildNode_DedDetails Is Nothing Then
                                                                            Select Case ChildNode_DedDetails.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' Each row is placed at the child's position j, with
                                                                                    ' column 0 and column 1 taken as text from the
                                                                                    ' entry's first two children.
                                                                                    sprSch10AA_Sheet1.Cells(j, 0).Text = ChildNode_DedDetails.ChildNodes.Item(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(j, 1).Text = ChildNode_DedDetails.ChildNodes.Item(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' The schedule total is copied as text from the
                                                                ' TotalDedUs10Sub element.
                                                                txtTotalSch10AA.Text = ChildNode_SchdDetails.InnerText
                                                        End Select
                                                    Next
                                                End If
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
