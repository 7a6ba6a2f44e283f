' Fills the form's spreadsheet grids and text boxes from an imported return XML document, with one
' method per schedule: BBS, IT, 80_IA, 80_IB, SI and VIA. Each method finds its schedule node by
' an XPath built from strVar plus the schedule name. It then walks that node's children, removes
' strVar from each element name, and sends the names it recognises to fixed rows and columns. Five
' of the six methods use On Error Resume Next, so a missing child or a bad value skips only that
' statement; ImportScheduleSI has no handler, so its exceptions reach the caller. Numbers go
' through Val, so text that does not start with a number becomes 0, and dates must pass IsDate
' before they are rewritten as dd/MM/yyyy.
Imports System.Xml
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32
Imports System.Net.Mail
Imports ElvaTec
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each child j of ScheduleBBS becomes column j+4 of sprBBS_Sheet1, with fixed fields in rows 0
    ''' to 11. Every TaxPaymentOnDDTndBBS record, from any entry, adds one row to
    ''' sprBBSDetail_Sheet1 in document order.
    ''' </summary>
    Private Sub ImportBBS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' If a positional child such as ChildNodes(3) is absent, the read throws, and only that
        ' one assignment is skipped; the loops carry on.
        On Error Resume Next

        ' Counts detail rows across all BBS entries and is never reset inside the loops, so
        ' records from later entries follow earlier ones without overwriting them.
        Dim intCnt As Integer = 0
        Dim objNodelst As XmlNode
        Dim xmlNode As XmlNode = clsInputXMLFromITD.GetElement(XmlDoc, "//" & strVar & "ScheduleBBS", nsmgr)
        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            ' BBSAdvanceNext runs Count-3 times, before any cell is written. For example, with 5
            ' children i runs from 6 to 7, giving two calls; with 3 or fewer children it is not
            ' called.
            If xmlNode.ChildNodes.Count > 3 Then
                For i = 6 To xmlNode.ChildNodes.Count + 2
                    BBSAdvanceNext()
                Next
            End If
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, so the prefix-free
                    ' name is what gets matched. A child that is not BBS is ignored but still uses
                    ' up a column index j.
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "BBS"
                            Dim objBBS As XmlNode
                            For k As Integer = 0 To objNodelst.ChildNodes.Count - 1
                                objBBS = objNodelst.ChildNodes.Item(k)
                                If Not objBBS Is Nothing Then
                                    Select Case objBBS.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            ' Text that does not parse as a date leaves the cell
                                            ' unchanged instead of writing a blank or a default
                                            ' date.
                                            If IsDate(objBBS.InnerText) Then sprBBS_Sheet1.Cells(0, j + 4).Text = CDate(objBBS.InnerText).ToString("dd/MM/yyyy")
                                        Case "CmpBuyBckShrAmt"
                                            ' Val reads only a leading number, so "1500abc" gives
                                            ' 1500 and "abc" gives 0. An empty element therefore
                                            ' writes 0 rather than leaving the cell blank.
                                            sprBBS_Sheet1.Cells(1, j + 4).Value = Val(objBBS.InnerText)
                                        Case "CmpRecShrAmt"
                                            sprBBS_Sheet1.Cells(2, j + 4).Value = Val(objBBS.InnerText)
                                        Case "CmpDistIncm"
                                            sprBBS_Sheet1.Cells(3, j + 4).Value = Val(objBBS.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            ' The four sub-amounts are read by position into rows
                                            ' 4 to 7. Their element names are not checked, so the
                                            ' XML must supply them in that order.
                                            sprBBS_Sheet1.Cells(4, j + 4).Value = Val(objBBS.ChildNodes(0).InnerText)
                                            sprBBS_Sheet1.Cells(5, j + 4).Value = Val(objBBS.ChildNodes(1).InnerText)
                                            sprBBS_Sheet1.Cells(6, j + 4).Value = Val(objBBS.ChildNodes(2).InnerText)
                                            sprBBS_Sheet1.Cells(7, j + 4).Value = Val(objBBS.ChildNodes(3).InnerText)
                                        Case "IntPayUs115QB"
                                            sprBBS_Sheet1.Cells(8, j + 4).Value = Val(objBBS.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprBBS_Sheet1.Cells(9, j + 4).Value = Val(objBBS.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            intCnt = intCnt + 1
                                            ' The detail sheet grows one row at a time, and only
                                            ' when needed. For example, with 2 rows present, the
                                            ' third record makes intCnt 3, which is greater than
                                            ' 2, so RowCount becomes 3.
                                            If intCnt > sprBBSDetail_Sheet1.RowCount Then sprBBSDetail_Sheet1.RowCount += 1
                                            ' Column 0 stores j+1, the 1-based position of the
                                            ' parent entry. A record under child j=0 shows "1",
                                            ' and that entry's amounts are in column 4 of
                                            ' sprBBS_Sheet1.
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 0).Text = (j + 1).ToString()
                                            If IsDate(objBBS.ChildNodes(0).InnerText) Then sprBBSDetail_Sheet1.Cells(intCnt - 1, 1).Text = (CDate(objBBS.ChildNodes(0).InnerText)).ToString("dd/MM/yyyy")
                                            ' Child 1 is itself a pair whose two children fill
                                            ' columns 2 and 3. Children 2 to 4 are copied as raw
                                            ' text without Val.
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 2).Text = objBBS.ChildNodes(1).ChildNodes(0).InnerText
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 3).Text = objBBS.ChildNodes(1).ChildNodes(1).InnerText
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 4).Text = objBBS.ChildNodes(2).InnerText
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 5).Text = objBBS.ChildNodes(3).InnerText
                                            sprBBSDetail_Sheet1.Cells(intCnt - 1, 6).Text = objBBS.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            sprBBS_Sheet1.Cells(10, j + 4).Value = Val(objBBS.InnerText)
                                        Case "NetBBSPayableOrRefund"
                                            sprBBS_Sheet1.Cells(11, j + 4).Value = Val(objBBS.InnerText)
                                    End Select
                                End If
                            Next k
                    End Select
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Each TaxPayment child j fills row j of sprAdvanceTax_Sheet1, with payment type, BSR code,
    ''' date, serial number and amount in columns 0 to 4.
    ''' </summary>
    Private Sub ImportScheduleIT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim objNodelst As XmlNode
        Dim xmlNode As XmlNode = clsInputXMLFromITD.GetElement(XmlDoc, "//" & strVar & "ScheduleIT", nsmgr)
        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            ' RowCount is set to the child count only when there are more than 3 children;
            ' otherwise the sheet keeps its current rows. The row index is j over all children, so
            ' a child that is not TaxPayment leaves its row blank.
            If xmlNode.ChildNodes.Count > 3 Then sprAdvanceTax_Sheet1.RowCount = xmlNode.ChildNodes.Count
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If objNodelst.HasChildNodes Then
                                Dim objTax As XmlNode
                                For k As Integer = 0 To objNodelst.ChildNodes.Count - 1
                                    objTax = objNodelst.ChildNodes.Item(k)
                                    If Not objTax Is Nothing Then
                                        Select Case objTax.Name.Replace(strVar, "")
                                            Case "PaymentType"
                                                sprAdvanceTax_Sheet1.Cells(j, 0).Text = objTax.InnerText
                                            Case "BSRCode"
                                                sprAdvanceTax_Sheet1.Cells(j, 1).Text = objTax.InnerText
                                            Case "DateDep"
                                                ' A date that is not recognised leaves column 2 of
                                                ' that row untouched.
                                                If IsDate(objTax.InnerText) Then sprAdvanceTax_Sheet1.Cells(j, 2).Text = CDate(objTax.InnerText).ToString("dd/MM/yyyy")
                                            Case "SrlNoOfChaln"
                                                sprAdvanceTax_Sheet1.Cells(j, 3).Text = objTax.InnerText
                                            Case "Amt"
                                                ' Only the amount is converted with Val; the other
                                                ' fields are copied as text.
                                                sprAdvanceTax_Sheet1.Cells(j, 4).Value = Val(objTax.InnerText)
                                        End Select
                                    End If
                                Next k
                            End If
                    End Select
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Maps each known 80_IA deduction element to a fixed row 0 to 4 in column 2, and the schedule
    ''' total to row 5. Names not listed change nothing.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim intCounter As Integer = 1
        Dim objNodelst As XmlNode

        Dim xmlNode As XmlNode = Nothing
        xmlNode = clsInputXMLFromITD.GetElement(XmlDoc, "//" & strVar & "Schedule80_IA", nsmgr)
        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "DeductUs80_IA_4_i"
                            ' The amount is read by position, from the first child of the
                            ' element's second child, without checking those names. If that
                            ' structure is missing, the error is suppressed and the cell keeps its
                            ' old value.
                            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "TotSchedule80_IA"
                            ' The total is read from the element's own text, not from a nested
                            ' child like the deduction rows.
                            sprSch80IA_Sheet1.Cells(5, 2).Value = Val(objNodelst.InnerText)
                        Case "Sch80SectionCode"

                    End Select
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Maps each known 80_IB deduction element to a fixed row 0 to 12 in column 2, and the schedule
    ''' total to row 13. Other names change nothing.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim intCounter As Integer = 1
        Dim objNodelst As XmlNode

        Dim xmlNode As XmlNode = Nothing
        xmlNode = clsInputXMLFromITD.GetElement(XmlDoc, "//" & strVar & "Schedule80_IB", nsmgr)
        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "DeductJKLocUs80_IB_4_Und"
                            ' As in ImportSchedule80_IA, each amount comes from
                            ' ChildNodes(1).ChildNodes(0), so the order of the children in the XML
                            ' matters.
                            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductCmpnyCarryUs80_IB_8A_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(12, 2).Value = Val(objNodelst.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "TotSchedule80_IB"
                            sprSch80IB_Sheet1.Cells(13, 2).Value = Val(objNodelst.InnerText)
                        Case "Sch80SectionCode"

                    End Select
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Finds the node with SelectSingleNode instead of clsInputXMLFromITD.GetElement, and has no
    ''' error handler, so a malformed record throws out of this method.
    ''' </summary>
    Private Sub ImportScheduleSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim xmlNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        Dim objNodelst As XmlNode
        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            ' Advances only for SplCodeRateTax elements that have children, so rows fill from 0
            ' without gaps even when other elements come in between.
            Dim intCounter As Integer = 0
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If objNodelst.HasChildNodes Then
                                ' The sheet grows by exactly one row when the next record would
                                ' fall past the last row. Existing rows are reused from the top.
                                If intCounter >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1
                                Dim objChild As XmlNode
                                For k As Integer = 0 To objNodelst.ChildNodes.Count - 1
                                    objChild = objNodelst.ChildNodes.Item(k)
                                    If Not objChild Is Nothing Then
                                        Select Case objChild.Name.Replace(strVar, "")
                                            Case "SecCode"
                                                sprIncChargebleIT3_Sheet1.Cells(intCounter, 0).Text = GetOSText(objChild.InnerText)
                                            Case "SplRatePercent"
                                                ' The percentage is stored as a fraction, so "30"
                                                ' becomes 0.3.
                                                sprIncChargebleIT3_Sheet1.Cells(intCounter, 1).Value = Val(objChild.InnerText) / 100
                                            Case "SplRateInc"
                                                sprIncChargebleIT3_Sheet1.Cells(intCounter, 2).Value = Val(objChild.InnerText)
                                            Case "SplRateIncTax"
                                                sprIncChargebleIT3_Sheet1.Cells(intCounter, 3).Value = Val(objChild.InnerText)
                                        End Select
                                    End If
                                Next k
                                ' Moves to the next row only after every sub-field of this record
                                ' has been written.
                                intCounter += 1
                            End If
                        Case "TotSplRateIncTax"
                            ' The total is copied as raw text and is not recomputed from the rows.
                            txtSchdSITotal.Text = objNodelst.InnerText
                    End Select
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Works in two steps on the node named by RootNodeName. UsrDeductUndChapVIA creates one row
    ''' per claimed section, with its amount in column 1. DeductUndChapVIA then writes allowed
    ''' amounts into column 2 of the row whose column 0 matches the same section name.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        ' Next free row of sprDeduction_Sheet1. It starts at 0, so rows already present are
        ' overwritten from the top.
        Dim intCounter As Integer = 0

        Dim objNodelst As XmlNode
        Dim xmlNode As XmlNode = clsInputXMLFromITD.GetElement(XmlDoc, "//" & strVar & RootNodeName, nsmgr)

        If xmlNode Is Nothing Then Exit Sub
        If xmlNode.HasChildNodes Then
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                objNodelst = xmlNode.ChildNodes.Item(j)
                If Not objNodelst Is Nothing Then
                    Select Case objNodelst.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If objNodelst.HasChildNodes Then
                                For k = 0 To objNodelst.ChildNodes.Count - 1
                                    ' Only non-empty elements that are not one of the three total
                                    ' elements become rows. The names are compared with strVar
                                    ' included.
                                    If objNodelst.ChildNodes.Item(k).InnerText <> "" And
                                   objNodelst.ChildNodes.Item(k).Name <> strVar & "TotalChapVIADeductions" And
                                   objNodelst.ChildNodes.Item(k).Name <> strVar & "TotPartBchapterVIA" And
                                   objNodelst.ChildNodes.Item(k).Name <> strVar & "TotPartCchapterVIA" Then

                                        If intCounter >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1

                                        ' The row key is the element name with the literal
                                        ' "ITRForm:Section" removed, so "ITRForm:Section80C"
                                        ' becomes "80C". The later lookup strips the same text,
                                        ' which is why the keys match.
                                        sprDeduction_Sheet1.Cells(intCounter, 0).Text = objNodelst.ChildNodes.Item(k).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(intCounter, 1).Value = Val(objNodelst.ChildNodes.Item(k).InnerText)
                                        intCounter = intCounter + 1
                                    Else
                                        ' Of the skipped elements, only TotalChapVIADeductions is
                                        ' used. Empty sections and the two part totals are
                                        ' dropped.
                                        If objNodelst.ChildNodes.Item(k).Name = strVar & "TotalChapVIADeductions" Then txtTotalDeduction.Text = objNodelst.ChildNodes.Item(k).InnerText
                                    End If
                                Next
                            End If
                        Case "DeductUndChapVIA"
                            If objNodelst.HasChildNodes Then
                                For k = 0 To objNodelst.ChildNodes.Count - 1
                                    If objNodelst.ChildNodes.Item(k).InnerText <> "" And
                                    objNodelst.ChildNodes.Item(k).Name <> strVar & "TotalChapVIADeductions" And
                                    objNodelst.ChildNodes.Item(k).Name <> strVar & "TotPartBchapterVIA" And
                                    objNodelst.ChildNodes.Item(k).Name <> strVar & "TotPartCchapterVIA" Then
                                        ' Zero, negative or non-numeric allowed amounts are
                                        ' skipped, leaving column 2 as it was.
                                        If Val(objNodelst.ChildNodes.Item(k).InnerText) > 0 Then
                                            Dim intRowVal As Integer
                                            ' Linear search of the non-empty rows; the first row
                                            ' with a matching name gets the value. With no match,
                                            ' the amount is dropped and no row is added. Rows are
                                            ' therefore found only if UsrDeductUndChapVIA came
                                            ' earlier in the document, or the rows already
                                            ' existed.
                                            For intRowVal = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(intRowVal, 0).Text = objNodelst.ChildNodes.Item(k).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(intRowVal, 2).Value = Val(objNodelst.ChildNodes.Item(k).InnerText)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Else
                                        ' The allowable total goes to its own text box, separate
                                        ' from the claimed total written to txtTotalDeduction.
                                        If objNodelst.ChildNodes.Item(k).Name = strVar & "TotalChapVIADeductions" Then txtTotalDedcuctionAllowable.Text = objNodelst.ChildNodes.Item(k).InnerText
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next j
        End If

        ' Calls the sheet's change handler once, directly, with a made-up event for cell (0,0)
        ' after all rows are loaded. Because of Resume Next, this runs even if earlier statements
        ' failed.
        sprDeduction_Change(New Object, New ChangeEventArgs(New SpreadView(sprDeduction), 0, 0))


    End Sub


End Class
