' Fills the sheets and text boxes of frmITR2 from an XML return document, one schedule at a time:
' ScheduleSPI, ScheduleSI, ScheduleEI, ScheduleIT, ScheduleTDS1, ScheduleTDS2, ScheduleTDS3,
' ScheduleTCS and ScheduleTR1. For each schedule it finds the first element anywhere in the
' document whose name is the strVar prefix plus the schedule name. It then walks that element's
' children, strips the prefix from each child's name and copies matching inner text into fixed
' columns or controls, skipping unknown names. Repeating entries go into sheet rows, placed either
' by the child's position or by a running counter. After the SI, TDS3 and TR1 sheets are filled,
' their change handlers are raised once. A schedule that is absent leaves its controls as they
' were, and ScheduleTCS is read only when strAY passes a text comparison.
#Region "Imports"
Imports System.Data.Odbc
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports VB = Microsoft.VisualBasic
Imports System.Xml

#End Region
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc must already be loaded, and nsmgr must resolve whatever prefix strVar carries,
    ''' because strVar is used both inside each XPath query and as the text removed from element
    ''' names before matching. The schedules are handled in a fixed sequence, and each one is
    ''' independent of the others. Some later schedules also read the sheets or text boxes through
    ''' their change handlers, so those handlers run after their own sheet is complete.
    ''' </summary>
    Private Sub ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim oXmlNode As XmlNode
        Dim oChildNode As XmlNode
        Dim strBSNode As String = ""

        ' The "//" XPath selects the first matching element at any depth, so only one ScheduleSPI
        ' block is read even if the document holds several.
        strBSNode = "ScheduleSPI"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            ' Each SpecifiedPerson child becomes one row of sprMinorIncome. The row index is the
            ' child's position i among all children of ScheduleSPI, including the children that
            ' the Select below skips.
            If oXmlNode.HasChildNodes Then
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    ' Removing strVar from the qualified name leaves the bare element name, so the
                    ' Select cases can compare against plain names whatever prefix the document
                    ' uses.
                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "SpecifiedPerson"
                        Case Else
                            Continue For
                    End Select

                    If oChildNode.HasChildNodes Then
                        ' Resizing is based on the parent's total child count, so that every index
                        ' i can have a row. With three or fewer children the sheet keeps its
                        ' current row count. With five children, for example, the sheet becomes
                        ' five rows (indices 0 to 4), and a non-matching child at position 2
                        ' leaves row 2 untouched.
                        If oXmlNode.ChildNodes.Count > 3 Then
                            Me.sprMinorIncome_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                        End If
                        ' Fields are matched by name, not by position, so their order inside a
                        ' SpecifiedPerson element does not matter, and any unrecognised field is
                        ' ignored.
                        For j = 0 To oChildNode.ChildNodes.Count - 1
                            Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                            If oSmallXmlNode Is Nothing Then
                                Continue For
                            End If

                            Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                Case "SpecifiedPersonName"
                                    Me.sprMinorIncome_Sheet1.Cells(i, 0).Text = oSmallXmlNode.InnerText
                                Case "PANofSpecPerson"
                                    Me.sprMinorIncome_Sheet1.Cells(i, 1).Text = oSmallXmlNode.InnerText
                                Case "ReltnShip"
                                    Me.sprMinorIncome_Sheet1.Cells(i, 2).Text = oSmallXmlNode.InnerText
                                Case "NatureOfInc"
                                    Me.sprMinorIncome_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                Case "AmtIncluded"
                                    Me.sprMinorIncome_Sheet1.Cells(i, 4).Text = oSmallXmlNode.InnerText
                            End Select
                        Next
                    End If
                Next
            End If
        End If

        ' ScheduleSI fills sprIncChargebleIT3 with one row per SplCodeRateTax element. It also
        ' copies the schedule total into txtSchdSITotal.
        strBSNode = "ScheduleSI"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                ' iRow counts only the SplCodeRateTax entries that have children, so the rows stay
                ' packed from 0 upward. This holds even when other elements, such as the total,
                ' appear among the siblings.
                Dim iRow As Integer = 0
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "SplCodeRateTax"
                            If oChildNode.HasChildNodes Then
                                ' The sheet grows by one row only when the counter reaches the
                                ' current row count. For example, on a two-row sheet the third
                                ' entry arrives with iRow 2, which is not below 2, so the sheet
                                ' becomes three rows. Existing rows beyond the entries are never
                                ' removed.
                                If iRow >= Me.sprIncChargebleIT3_Sheet1.RowCount Then
                                    Me.sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        Case "SecCode"
                                            ' The section code is passed through GetOSText before
                                            ' it is shown, rather than being copied raw like the
                                            ' other fields.
                                            Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = GetOSText(oSmallXmlNode.InnerText)
                                        Case "SplRatePercent"
                                            ' The percentage is stored as a fraction. An XML value
                                            ' of 30 gives Val 30, divided by 100, which is 0.3 in
                                            ' column 1. Non-numeric text gives Val 0, so the cell
                                            ' becomes 0.
                                            Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = Val(oSmallXmlNode.InnerText) / 100
                                        Case "SplRateInc"
                                            Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = oSmallXmlNode.InnerText
                                        Case "SplRateIncTax"
                                            ' When the tax on this entry is zero, the income
                                            ' already written to column 2 is moved to column 4 and
                                            ' column 2 is set to 0. For example, income 50000 with
                                            ' tax 0 ends up as 0 in column 2 and 50000 in column
                                            ' 4. The move only sees the income if SplRateInc came
                                            ' before SplRateIncTax in the element; otherwise
                                            ' column 2 is still empty at this point and Val gives
                                            ' 0.
                                            If Val(oSmallXmlNode.InnerText) = 0 Then
                                                Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 4).Text = Val(Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Value)
                                                Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = 0
                                            End If
                                            ' Column 3 always receives the tax text, whether or
                                            ' not the zero-tax move above happened.
                                            Me.sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = oSmallXmlNode.InnerText

                                    End Select
                                Next
                                ' The counter advances once per entry, after all its fields are
                                ' written, so the next SplCodeRateTax goes to the following row.
                                iRow += 1
                            End If
                        ' The total is a direct child of ScheduleSI, not part of any row, so it
                        ' goes straight to the text box without touching iRow.
                        Case "TotSplRateIncTax"
                            Me.txtSchdSITotal.Text = oChildNode.InnerText
                        Case Else
                            Continue For
                    End Select
                Next
            End If
            ' The sheet's change handler is called directly with a synthetic change at row 0,
            ' column 0, so its logic runs once over the imported rows. The call sits outside the
            ' HasChildNodes test, so it also runs when ScheduleSI exists but is empty.
            Call sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        End If

        ' ScheduleEI has no repeating rows. Each recognised direct child maps to exactly one text
        ' box, and a child that is absent leaves its box unchanged.
        strBSNode = "ScheduleEI"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    ' Each recognised name maps to one fixed text box, so the order of children in
                    ' the XML does not matter. If a name repeats, the last occurrence wins.
                    Select Case strBS
                        Case "InterestInc"
                            Me.txtInterestExmptIncome.Text = oChildNode.InnerText
                        Case "DividendInc"
                            Me.txtDividendExmptIncome.Text = oChildNode.InnerText
                        Case "LTCGWhereSTTPaid"
                            Me.txtLTCGExmptIncome.Text = oChildNode.InnerText
                        Case "GrossAgriRecpt"
                            Me.txtNetAgriIncome.Text = oChildNode.InnerText
                        Case "ExpIncAgri"
                            Me.txtExpenditureIncome.Text = oChildNode.InnerText
                        Case "UnabAgriLossPrev8"
                            Me.txtUnabsorbedAgriIncome.Text = oChildNode.InnerText
                        Case "NetAgriIncOrOthrIncRule7"
                            Me.txtGrossAgri.Text = oChildNode.InnerText
                        Case "Others"
                            Me.txtOtherExemptIncome.Text = oChildNode.InnerText
                        Case "TotalExemptInc"
                            Me.txtISchEITotal.Text = oChildNode.InnerText
                        Case Else
                            Continue For
                    End Select
                Next
            End If
        End If


        ' ScheduleIT fills sprAdvanceTax with one row per TaxPayment element, indexed by the
        ' child's position i. This is the same positional scheme used for ScheduleSPI.
        strBSNode = "ScheduleIT"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                ' The resize happens before the loop, so every position i up to the child count
                ' minus one has a row. Small schedules of up to three children rely on the rows
                ' the sheet already has.
                If oXmlNode.ChildNodes.Count > 3 Then
                    Me.sprAdvanceTax_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                End If
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "TaxPayment"
                            If oChildNode.HasChildNodes Then
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        Case "PaymentType"
                                            Me.sprAdvanceTax_Sheet1.Cells(i, 0).Text = oSmallXmlNode.InnerText
                                        Case "BSRCode"
                                            Me.sprAdvanceTax_Sheet1.Cells(i, 1).Text = oSmallXmlNode.InnerText
                                        Case "DateDep"
                                            ' CDate parses the deposit date text using the current
                                            ' culture, and VB.Format rewrites it as
                                            ' day/month/year. Text that CDate cannot parse raises
                                            ' an exception, which this method does not catch.
                                            Me.sprAdvanceTax_Sheet1.Cells(i, 2).Text = VB.Format(CDate(oSmallXmlNode.InnerText), "dd/MM/yyyy")
                                        Case "SrlNoOfChaln"
                                            Me.sprAdvanceTax_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                        Case "Amt"
                                            Me.sprAdvanceTax_Sheet1.Cells(i, 4).Text = oSmallXmlNode.InnerText
                                    End Select
                                Next
                            End If
                        Case Else
                            Continue For
                    End Select
                Next
            End If
        End If

        ' ScheduleTDS1 fills sprTDS16 from TDSonSalary entries, and each entry's row is its
        ' position among the schedule's children.
        strBSNode = "ScheduleTDS1"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                If oXmlNode.ChildNodes.Count > 3 Then
                    Me.sprTDS16_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                End If
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "TDSonSalary"
                            If oChildNode.HasChildNodes Then
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        ' The deductor detail element is nested one level deeper.
                                        ' Its first child goes to column 0 and its second child to
                                        ' column 1, taken by position rather than by name.
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            Me.sprTDS16_Sheet1.Cells(i, 0).Text = IIf(oSmallXmlNode.ChildNodes(0) Is Nothing, 0, oSmallXmlNode.ChildNodes(0).InnerText)
                                            Me.sprTDS16_Sheet1.Cells(i, 1).Text = IIf(oSmallXmlNode.ChildNodes(1) Is Nothing, 0, oSmallXmlNode.ChildNodes(1).InnerText)
                                        Case "IncChrgSal"
                                            Me.sprTDS16_Sheet1.Cells(i, 2).Text = oSmallXmlNode.InnerText
                                        Case "TotalTDSSal"
                                            Me.sprTDS16_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                    End Select
                                Next
                            End If
                        Case Else
                            Continue For
                    End Select
                Next
            End If
        End If

        ' ScheduleTDS2 fills sprTDS16A from TDSonOthThanSal entries, using the same position-based
        ' rows and the same resize rule as the other TDS schedules.
        strBSNode = "ScheduleTDS2"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                If oXmlNode.ChildNodes.Count > 3 Then
                    Me.sprTDS16A_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                End If
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "TDSonOthThanSal"
                            If oChildNode.HasChildNodes Then
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        ' As in TDS1, the first two children of the detail element
                                        ' fill columns 0 and 1 by position. The remaining fields
                                        ' are matched by name into columns 2 to 8.
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            Me.sprTDS16A_Sheet1.Cells(i, 0).Text = IIf(oSmallXmlNode.ChildNodes(0) Is Nothing, 0, oSmallXmlNode.ChildNodes(0).InnerText)
                                            Me.sprTDS16A_Sheet1.Cells(i, 1).Text = IIf(oSmallXmlNode.ChildNodes(1) Is Nothing, 0, oSmallXmlNode.ChildNodes(1).InnerText)
                                        Case "UniqueTDSCerNo"
                                            Me.sprTDS16A_Sheet1.Cells(i, 2).Text = oSmallXmlNode.InnerText
                                        Case "DeductedYr"
                                            Me.sprTDS16A_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            Me.sprTDS16A_Sheet1.Cells(i, 4).Text = oSmallXmlNode.InnerText
                                        Case "TotTDSOnAmtPaidCY"
                                            Me.sprTDS16A_Sheet1.Cells(i, 5).Text = oSmallXmlNode.InnerText
                                        Case "AmtClaimedOnOwnHands"
                                            Me.sprTDS16A_Sheet1.Cells(i, 6).Text = oSmallXmlNode.InnerText
                                        Case "AmtClaimedBySpouse"
                                            Me.sprTDS16A_Sheet1.Cells(i, 7).Text = oSmallXmlNode.InnerText
                                        Case "AmtCarriedFwd"
                                            Me.sprTDS16A_Sheet1.Cells(i, 8).Text = oSmallXmlNode.InnerText
                                    End Select
                                Next
                            End If
                        Case Else
                            Continue For
                    End Select
                Next
            End If
        End If

        ' ScheduleTDS3 fills sprTDS26QB from TDS3onOthThanSal entries. Its detail element has a
        ' different name, EmployerOrDeductorOrCollectDetlTds3, so that case string must stay
        ' distinct from the one used in TDS1 and TDS2.
        strBSNode = "ScheduleTDS3"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                If oXmlNode.ChildNodes.Count > 3 Then
                    Me.sprTDS26QB_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                End If
                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "TDS3onOthThanSal"
                            If oChildNode.HasChildNodes Then
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        Case "EmployerOrDeductorOrCollectDetlTds3"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 0).Text = IIf(oSmallXmlNode.ChildNodes(0) Is Nothing, 0, oSmallXmlNode.ChildNodes(0).InnerText)
                                            Me.sprTDS26QB_Sheet1.Cells(i, 1).Text = IIf(oSmallXmlNode.ChildNodes(1) Is Nothing, 0, oSmallXmlNode.ChildNodes(1).InnerText)
                                        Case "UniqueTDSCerNo"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 2).Text = oSmallXmlNode.InnerText
                                        Case "DeductedYr"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 4).Text = oSmallXmlNode.InnerText
                                        Case "TotTDSOnAmtPaidCY"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 5).Text = oSmallXmlNode.InnerText
                                        Case "AmtClaimedOnOwnHands"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 6).Text = oSmallXmlNode.InnerText
                                        Case "AmtClaimedBySpouse"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 7).Text = oSmallXmlNode.InnerText
                                        Case "AmtCarriedFwd"
                                            Me.sprTDS26QB_Sheet1.Cells(i, 8).Text = oSmallXmlNode.InnerText
                                    End Select
                                Next
                            End If
                        Case Else
                            Continue For
                    End Select
                Next
            End If
            ' The sheet's change handler is raised once after loading, with a synthetic change at
            ' row 0, column 0. Like the SI call, it runs whenever the ScheduleTDS3 element exists,
            ' even if that element has no children.
            Call sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))

        End If

        ' strAY is compared as text, not as a number. Because the year strings share a fixed digit
        ' layout, later years sort after the threshold and pass this test. When the test fails,
        ' the TCS sheet is left exactly as it was.
        If strAY >= "2016-17" Then
            strBSNode = "ScheduleTCS"
            oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
            If oXmlNode Is Nothing Then
            Else
                If oXmlNode.HasChildNodes Then
                    ' The TCS rows follow the same rules as the TDS schedules: rows are indexed by
                    ' each child's position, and the sheet is resized only when the schedule has
                    ' more than three children.
                    If oXmlNode.ChildNodes.Count > 3 Then
                        Me.sprTCS_Sheet1.RowCount = oXmlNode.ChildNodes.Count
                    End If
                    For i = 0 To oXmlNode.ChildNodes.Count - 1
                        oChildNode = oXmlNode.ChildNodes(i)
                        If oChildNode Is Nothing Then
                            Continue For
                        End If

                        Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                        Select Case strBS
                            Case "TCS"
                                If oChildNode.HasChildNodes Then
                                    For j = 0 To oChildNode.ChildNodes.Count - 1
                                        Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                        If oSmallXmlNode Is Nothing Then
                                            Continue For
                                        End If

                                        Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                Me.sprTCS_Sheet1.Cells(i, 0).Text = IIf(oSmallXmlNode.ChildNodes(0) Is Nothing, 0, oSmallXmlNode.ChildNodes(0).InnerText)
                                                Me.sprTCS_Sheet1.Cells(i, 1).Text = IIf(oSmallXmlNode.ChildNodes(1) Is Nothing, 0, oSmallXmlNode.ChildNodes(1).InnerText)
                                            Case "TotalTCS"
                                                Me.sprTCS_Sheet1.Cells(i, 2).Text = oSmallXmlNode.InnerText
                                            Case "AmtTCSClaimedThisYear"
                                                Me.sprTCS_Sheet1.Cells(i, 3).Text = oSmallXmlNode.InnerText
                                            Case "AmtClaimedBySpouse"
                                                Me.sprTCS_Sheet1.Cells(i, 4).Text = oSmallXmlNode.InnerText
                                        End Select
                                    Next
                                End If
                            Case Else
                                Continue For
                        End Select
                    Next
                End If

            End If
        End If

        ' ScheduleTR1 fills sprITR2SchdTR with one row per ScheduleTR entry, using a running
        ' counter as in ScheduleSI. Its summary fields go to text boxes and to a combo box.
        strBSNode = "ScheduleTR1"
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strBSNode, nsmgr)
        If oXmlNode Is Nothing Then
        Else
            If oXmlNode.HasChildNodes Then
                ' Because this iRow is declared inside this block, it is separate from the one
                ' used for ScheduleSI and always starts again at 0.
                Dim iRow As Integer = 0

                For i = 0 To oXmlNode.ChildNodes.Count - 1
                    oChildNode = oXmlNode.ChildNodes(i)
                    If oChildNode Is Nothing Then
                        Continue For
                    End If

                    Dim strBS As String = oChildNode.Name.Replace(strVar, "")
                    Select Case strBS
                        Case "ScheduleTR"
                            If oChildNode.HasChildNodes Then
                                ' The sheet grows one row at a time only when the counter reaches
                                ' the existing row count, so rows that already exist are reused
                                ' from row 0 upward.
                                If iRow >= Me.sprITR2SchdTR_Sheet1.RowCount Then
                                    Me.sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For j = 0 To oChildNode.ChildNodes.Count - 1
                                    Dim oSmallXmlNode As XmlNode = oChildNode.ChildNodes(j)
                                    If oSmallXmlNode Is Nothing Then
                                        Continue For
                                    End If

                                    Select Case oSmallXmlNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 0).Text = oSmallXmlNode.InnerText
                                        Case "CountryCode"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 1).Text = oSmallXmlNode.InnerText
                                        Case "TaxIdentificationNo"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 2).Text = oSmallXmlNode.InnerText
                                        Case "TaxPaidOutsideIndia"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 3).Text = oSmallXmlNode.InnerText
                                        Case "TaxReliefOutsideIndia"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 4).Text = oSmallXmlNode.InnerText
                                        Case "ReliefClaimedUsSection"
                                            Me.sprITR2SchdTR_Sheet1.Cells(iRow, 5).Text = oSmallXmlNode.InnerText
                                    End Select
                                Next
                                iRow += 1
                            End If
                        ' These summary elements are siblings of the ScheduleTR entries. They are
                        ' written directly to controls and do not move the row counter.
                        Case "TotalTaxPaidOutsideIndia"
                            Me.txtTotTaxOnFSI.Text = oChildNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            Me.txtTotIncDTAAppl.Text = oChildNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            Me.txtTotIncDTANotAppl.Text = oChildNode.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag text is assigned to the combo box's Text property as it is,
                            ' so the displayed value is exactly the text from the XML.
                            Me.cboTR.Text = oChildNode.InnerText
                        Case "AmtTaxRefunded"
                            Me.txtTotalTaxRefund.Text = oChildNode.InnerText
                        Case "AssmtYrTaxRelief"
                            Me.txtTaxReliefAY.Text = oChildNode.InnerText

                        Case Else
                            Continue For
                    End Select
                Next
            End If
            ' Raising the TR sheet's change handler last means it sees both the filled rows and
            ' the summary controls set just above. The call runs whenever the ScheduleTR1 element
            ' is present.
            Call sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
        End If


    End Sub


End Class
