' Copies a series of return schedules out of an XML document into the form's spreadsheet grids and
' text boxes. The one method handles one schedule after another in a fixed order. For each
' schedule it finds the first element with the prefixed schedule name anywhere in the document and
' walks its children and sub-children. It strips the prefix from each element name and writes the
' text of recognised elements into fixed columns or controls, passing over any other element.
' Several sections then call the matching grid's change handler directly, so values derived from
' that grid are refreshed once after the bulk load; the partner-income section comes last and can
' end the method early.
Imports SelriLia.TPITRMod1
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are passed ByRef but are only read here. strVar is the element prefix: it
    ''' is put in front of each schedule name in the XPath query and removed from every child name
    ''' before matching. With a prefix such as p:, the query for ScheduleSI becomes //p:ScheduleSI
    ''' and a child named p:SecCode matches the case SecCode. When strVar carries a prefix, nsmgr
    ''' must define it for SelectSingleNode to resolve the query. Replace removes the prefix
    ''' wherever it occurs in a name, not only at the start.
    ''' </summary>
    Private Sub ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim strXMLTag = ""
        ' The parent and child node variables are shared by every section below. Each section
        ' reassigns the parent from its own query, and SelectSingleNode yields Nothing for an
        ' absent schedule, so no node from an earlier section is carried over.
        Dim objParentXmlNode As XmlNode
        Dim objChildXmlNode As XmlNode
        objParentXmlNode = Nothing
        objChildXmlNode = Nothing
        ' strXMLTag names the schedule for the current section and is reassigned before each
        ' query.
        strXMLTag = "ScheduleSPI"
        ' A // query returns only the first match, so if the document holds several ScheduleSPI
        ' elements, only the first one is read.
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing AndAlso objParentXmlNode.HasChildNodes Then
            Dim iCtr As Integer
            ' Rows are indexed by iCtr, the child's position among all ScheduleSPI children, not
            ' by a count of SpecifiedPerson entries. Any other kind of child takes up an index
            ' whose row is left untouched.
            For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                If objChildXmlNode Is Nothing Then
                    Continue For
                End If
                ' Only SpecifiedPerson children are handled in this schedule; every other child
                ' name falls through the Select and is skipped.
                Select Case objChildXmlNode.Name.Replace(strVar, "")
                    Case "SpecifiedPerson"
                        If objChildXmlNode.HasChildNodes Then
                            Dim iCtrSec As Integer
                            ' The row count is replaced only when the schedule has more than three
                            ' children, and then it is set to the total child count, so every
                            ' index iCtr has a row. With three or fewer children the sheet keeps
                            ' the row count it already has. The check sits inside the loop and
                            ' repeats for each SpecifiedPerson with the same result.
                            If objParentXmlNode.ChildNodes.Count > 3 Then
                                sprMinorIncome_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
                            End If
                            For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                Dim objSubChildXmlNode As XmlNode
                                objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                If objSubChildXmlNode Is Nothing Then
                                    Continue For
                                End If
                                ' Columns 0 to 4 take name, PAN, relationship, nature of income
                                ' and amount as raw text, with no numeric conversion. Each
                                ' sub-element has a fixed column, so the order of sub-elements
                                ' inside SpecifiedPerson does not matter here.
                                Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                    Case "SpecifiedPersonName"
                                        sprMinorIncome_Sheet1.Cells(iCtr, 0).Text = objSubChildXmlNode.InnerText
                                    Case "PANofSpecPerson"
                                        sprMinorIncome_Sheet1.Cells(iCtr, 1).Text = objSubChildXmlNode.InnerText
                                    Case "ReltnShip"
                                        sprMinorIncome_Sheet1.Cells(iCtr, 2).Text = objSubChildXmlNode.InnerText
                                    Case "NatureOfInc"
                                        sprMinorIncome_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                    Case "AmtIncluded"
                                        sprMinorIncome_Sheet1.Cells(iCtr, 4).Text = objSubChildXmlNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        strXMLTag = "ScheduleSI"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing Then
            If objParentXmlNode.HasChildNodes Then
                ' SICtr counts only SplCodeRateTax entries that have children. Rows are therefore
                ' packed from row 0 whatever other children, such as TotSplRateIncTax, appear
                ' between them, unlike the sections that index by child position.
                Dim SICtr As Integer = 0
                Dim iCtr As Integer
                For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                    objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                    If objChildXmlNode Is Nothing Then
                        Continue For
                    End If
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If objChildXmlNode.HasChildNodes Then
                                ' The sheet grows one row at a time, only when the next entry
                                ' would fall past the last row. For example, with RowCount 2, the
                                ' third entry (SICtr 2) raises it to 3 before any cell is written.
                                If SICtr >= sprIncChargebleIT3_Sheet1.RowCount Then
                                    sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                Dim iCtrSec As Integer
                                For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objSubChildXmlNode As XmlNode
                                    objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                    If objSubChildXmlNode Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                        Case "SecCode"
                                            ' The section code goes through GetOSText before it is
                                            ' shown, unlike the other columns, which take the
                                            ' element text directly.
                                            sprIncChargebleIT3_Sheet1.Cells(SICtr, 0).Text = GetOSText(objSubChildXmlNode.InnerText)
                                        Case "SplRatePercent"
                                            ' Val turns the element text into a number and the
                                            ' rate is stored divided by 100: "30" becomes 0.3.
                                            ' Text that Val cannot read as a number becomes 0.
                                            sprIncChargebleIT3_Sheet1.Cells(SICtr, 1).Text = Val(objSubChildXmlNode.InnerText) / 100
                                        Case "SplRateInc"
                                            sprIncChargebleIT3_Sheet1.Cells(SICtr, 2).Text = objSubChildXmlNode.InnerText
                                        Case "SplRateIncTax"
                                            ' A zero tax moves the income from column 2 to column
                                            ' 4 and sets column 2 to 0. For example, SplRateInc
                                            ' 5000 followed by SplRateIncTax 0 leaves column 4 =
                                            ' 5000, column 2 = 0 and column 3 = 0. This depends on
                                            ' SplRateInc coming before SplRateIncTax inside the
                                            ' entry; if it came later, it would write over the
                                            ' zero in column 2.
                                            If Val(objSubChildXmlNode.InnerText) = 0 Then
                                                sprIncChargebleIT3_Sheet1.Cells(SICtr, 4).Text = Val(sprIncChargebleIT3_Sheet1.Cells(SICtr, 2).Value)
                                                sprIncChargebleIT3_Sheet1.Cells(SICtr, 2).Text = 0
                                            End If
                                            sprIncChargebleIT3_Sheet1.Cells(SICtr, 3).Text = objSubChildXmlNode.InnerText
                                    End Select
                                Next
                                ' The counter advances once per entry that has children, after all
                                ' of its sub-elements are written, so the next entry starts on a
                                ' fresh row.
                                SICtr = SICtr + 1
                            End If
                        Case "TotSplRateIncTax"
                            ' The total is copied as given in the XML, not summed from the grid
                            ' rows.
                            txtSchdSITotal.Text = objChildXmlNode.InnerText

                    End Select
                Next
            End If
            ' The change handler is called directly, with a ChangeEventArgs for cell (0, 0), so
            ' whatever it derives from the grid is recomputed once after loading. It runs whenever
            ' ScheduleSI exists, even when the schedule has no children.
            sprIncChargebleIT3_Change(New Object, New ChangeEventArgs(New SpreadView(sprIncChargebleIT3), 0, 0))
        End If

        strXMLTag = "ScheduleEI"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        ' Each known child maps to exactly one text box and is copied as raw text. Unlisted
        ' children are ignored, and text boxes whose element is absent keep their previous
        ' content, because nothing here clears them.
        If objParentXmlNode IsNot Nothing AndAlso objParentXmlNode.HasChildNodes Then
            Dim iCtr As Integer
            For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                If objChildXmlNode Is Nothing Then
                    Continue For
                End If
                Select Case objChildXmlNode.Name.Replace(strVar, "")
                    Case "InterestInc"
                        txtInterestExmptIncome.Text = objChildXmlNode.InnerText
                    Case "DividendInc"
                        txtDividendExmptIncome.Text = objChildXmlNode.InnerText
                    Case "LTCGWhereSTTPaid"
                        txtLTCGExmptIncome.Text = objChildXmlNode.InnerText
                    Case "GrossAgriRecpt"
                        txtNetAgriIncome.Text = objChildXmlNode.InnerText
                    Case "ExpIncAgri"
                        txtExpenditureIncome.Text = objChildXmlNode.InnerText
                    Case "UnabAgriLossPrev8"
                        txtUnabsorbedAgriIncome.Text = objChildXmlNode.InnerText
                    Case "NetAgriIncOrOthrIncRule7"
                        txtGrossAgri.Text = objChildXmlNode.InnerText
                    Case "ShareOfProfitFirmAOP"
                        txtShareProfitFirm.Text = objChildXmlNode.InnerText
                    Case "Others"
                        txtOtherExemptIncome.Text = objChildXmlNode.InnerText
                    Case "TotalExemptInc"
                        txtISchEITotal.Text = objChildXmlNode.InnerText
                End Select
            Next
        End If

        strXMLTag = "ScheduleIT"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing AndAlso objParentXmlNode.HasChildNodes Then
            Dim iCtr As Integer
            ' As in ScheduleSPI, rows follow the child position iCtr, and the row count is
            ' replaced only when the schedule has more than three children.
            If objParentXmlNode.ChildNodes.Count > 3 Then
                sprAdvanceTax_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
            End If
            For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                If objChildXmlNode Is Nothing Then
                    Continue For
                End If
                Select Case objChildXmlNode.Name.Replace(strVar, "")
                    Case "TaxPayment"
                        If objChildXmlNode.HasChildNodes Then
                            Dim iCtrSec As Integer
                            For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                Dim objSubChildXmlNode As XmlNode
                                objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                If objSubChildXmlNode Is Nothing Then
                                    Continue For
                                End If
                                Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                    Case "PaymentType"
                                        ' Payment type, BSR code, deposit date, challan serial
                                        ' number and amount go to columns 0 to 4. Only the date is
                                        ' converted; the rest are copied as text.
                                        sprAdvanceTax_Sheet1.Cells(iCtr, 0).Text = objSubChildXmlNode.InnerText
                                    Case "BSRCode"
                                        sprAdvanceTax_Sheet1.Cells(iCtr, 1).Text = objSubChildXmlNode.InnerText
                                    Case "DateDep"
                                        ' CDate parses the element text using the current
                                        ' culture's date rules, and Format rewrites it day first.
                                        ' For example, "2016-07-15" becomes "15/07/2016". Text
                                        ' that CDate cannot parse raises InvalidCastException,
                                        ' which is not caught in this method.
                                        sprAdvanceTax_Sheet1.Cells(iCtr, 2).Text = Format(CDate(objSubChildXmlNode.InnerText), "dd/MM/yyyy")
                                    Case "SrlNoOfChaln"
                                        sprAdvanceTax_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                    Case "Amt"
                                        sprAdvanceTax_Sheet1.Cells(iCtr, 4).Text = objSubChildXmlNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        strXMLTag = "ScheduleTDS1"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing AndAlso objParentXmlNode.HasChildNodes Then
            Dim iCtr As Integer
            ' The row count uses the same more-than-three rule, and each TDSonSalary entry writes
            ' to the row at its own child position.
            If objParentXmlNode.ChildNodes.Count > 3 Then
                sprTDS16_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
            End If
            For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                If objChildXmlNode Is Nothing Then
                    Continue For
                End If
                Select Case objChildXmlNode.Name.Replace(strVar, "")
                    Case "TDSonSalary"
                        If objChildXmlNode.HasChildNodes Then
                            Dim iCtrSec As Integer
                            For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                Dim objSubChildXmlNode As XmlNode
                                objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                If objSubChildXmlNode Is Nothing Then
                                    Continue For
                                End If
                                Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                    ' The detail element's first two children go to columns 0 and
                                    ' 1 by position, not by name. Their order in the XML therefore
                                    ' decides which column receives which value.
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTDS16_Sheet1.Cells(iCtr, 0).Text = IIf(objSubChildXmlNode.ChildNodes(0) Is Nothing, 0, objSubChildXmlNode.ChildNodes(0).InnerText)
                                        sprTDS16_Sheet1.Cells(iCtr, 1).Text = IIf(objSubChildXmlNode.ChildNodes(1) Is Nothing, 0, objSubChildXmlNode.ChildNodes(1).InnerText)
                                    Case "IncChrgSal"
                                        ' Income charged under salary and the TDS total are copied
                                        ' as text into columns 2 and 3.
                                        sprTDS16_Sheet1.Cells(iCtr, 2).Text = objSubChildXmlNode.InnerText
                                    Case "TotalTDSSal"
                                        sprTDS16_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        strXMLTag = "ScheduleTDS2"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing AndAlso objParentXmlNode.HasChildNodes Then
            Dim iCtr As Integer
            ' This schedule follows the ScheduleTDS1 pattern, with its own row-count rule and rows
            ' placed by child position, but it fills nine columns.
            If objParentXmlNode.ChildNodes.Count > 3 Then
                sprTDS16A_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
            End If
            For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                If objChildXmlNode Is Nothing Then
                    Continue For
                End If
                Select Case objChildXmlNode.Name.Replace(strVar, "")
                    Case "TDSonOthThanSal"
                        If objChildXmlNode.HasChildNodes Then
                            Dim iCtrSec As Integer
                            For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                Dim objSubChildXmlNode As XmlNode
                                objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                If objSubChildXmlNode Is Nothing Then
                                    Continue For
                                End If
                                Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTDS16A_Sheet1.Cells(iCtr, 0).Text = IIf(objSubChildXmlNode.ChildNodes(0) Is Nothing, 0, objSubChildXmlNode.ChildNodes(0).InnerText)
                                        sprTDS16A_Sheet1.Cells(iCtr, 1).Text = IIf(objSubChildXmlNode.ChildNodes(1) Is Nothing, 0, objSubChildXmlNode.ChildNodes(1).InnerText)
                                    ' The certificate number, deduction year, brought-forward
                                    ' amount, current-year TDS, amounts claimed by self and by
                                    ' spouse, and the carried-forward amount fill columns 2 to 8
                                    ' in that order.
                                    Case "UniqueTDSCerNo"
                                        sprTDS16A_Sheet1.Cells(iCtr, 2).Text = objSubChildXmlNode.InnerText
                                    Case "DeductedYr"
                                        sprTDS16A_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                    Case "BroughtFwdTDSAmt"
                                        sprTDS16A_Sheet1.Cells(iCtr, 4).Text = objSubChildXmlNode.InnerText
                                    Case "TotTDSOnAmtPaidCY"
                                        sprTDS16A_Sheet1.Cells(iCtr, 5).Text = objSubChildXmlNode.InnerText
                                    Case "AmtClaimedOnOwnHands"
                                        sprTDS16A_Sheet1.Cells(iCtr, 6).Text = objSubChildXmlNode.InnerText
                                    Case "AmtClaimedBySpouse"
                                        sprTDS16A_Sheet1.Cells(iCtr, 7).Text = objSubChildXmlNode.InnerText
                                    Case "AmtCarriedFwd"
                                        sprTDS16A_Sheet1.Cells(iCtr, 8).Text = objSubChildXmlNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        strXMLTag = "ScheduleTDS3"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing Then
            If objParentXmlNode.HasChildNodes Then
                Dim iCtr As Integer
                ' The layout matches ScheduleTDS2: the row count is replaced only above three
                ' children, rows follow child position, and there are nine columns.
                If objParentXmlNode.ChildNodes.Count > 3 Then
                    sprTDS26QB_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
                End If
                For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                    objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                    If objChildXmlNode Is Nothing Then
                        Continue For
                    End If
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSal"
                            If objChildXmlNode.HasChildNodes Then
                                Dim iCtrSec As Integer
                                For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objSubChildXmlNode As XmlNode
                                    objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                    If objSubChildXmlNode Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                        ' In this schedule the detail element has its own name,
                                        ' EmployerOrDeductorOrCollectDetlTds3. An element named
                                        ' EmployerOrDeductorOrCollectDetl under TDS3onOthThanSal
                                        ' would match no case and be skipped.
                                        Case "EmployerOrDeductorOrCollectDetlTds3"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 0).Text = IIf(objSubChildXmlNode.ChildNodes(0) Is Nothing, 0, objSubChildXmlNode.ChildNodes(0).InnerText)
                                            sprTDS26QB_Sheet1.Cells(iCtr, 1).Text = IIf(objSubChildXmlNode.ChildNodes(1) Is Nothing, 0, objSubChildXmlNode.ChildNodes(1).InnerText)
                                        Case "UniqueTDSCerNo"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 2).Text = objSubChildXmlNode.InnerText
                                        Case "DeductedYr"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 4).Text = objSubChildXmlNode.InnerText
                                        Case "TotTDSOnAmtPaidCY"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 5).Text = objSubChildXmlNode.InnerText
                                        Case "AmtClaimedOnOwnHands"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 6).Text = objSubChildXmlNode.InnerText
                                        Case "AmtClaimedBySpouse"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 7).Text = objSubChildXmlNode.InnerText
                                        Case "AmtCarriedFwd"
                                            sprTDS26QB_Sheet1.Cells(iCtr, 8).Text = objSubChildXmlNode.InnerText
                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
            ' The grid's change handler is called once after loading with a synthetic change at
            ' cell (0, 0). The call runs whenever ScheduleTDS3 exists, with or without children.
            sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        End If

        strXMLTag = "ScheduleTCS"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing Then
            If objParentXmlNode.HasChildNodes Then
                Dim iCtr As Integer
                ' Rows follow child position with the same more-than-three row-count rule used by
                ' the TDS sections.
                If objParentXmlNode.ChildNodes.Count > 3 Then
                    sprTCS_Sheet1.RowCount = objParentXmlNode.ChildNodes.Count
                End If
                For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                    objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                    If objChildXmlNode Is Nothing Then
                        Continue For
                    End If
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "TCS"
                            If objChildXmlNode.HasChildNodes Then
                                Dim iCtrSec As Integer
                                For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objSubChildXmlNode As XmlNode
                                    objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                    If objSubChildXmlNode Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            ' ChildNodes(0) and ChildNodes(1) are dereferenced
                                            ' directly here, so each detail element must have at
                                            ' least two children for these lines to run.
                                            sprTCS_Sheet1.Cells(iCtr, 0).Text = objSubChildXmlNode.ChildNodes(0).InnerText
                                            sprTCS_Sheet1.Cells(iCtr, 1).Text = objSubChildXmlNode.ChildNodes(1).InnerText
                                        Case "TotalTCS"
                                            sprTCS_Sheet1.Cells(iCtr, 2).Text = objSubChildXmlNode.InnerText
                                        Case "AmtTCSClaimedThisYear"
                                            sprTCS_Sheet1.Cells(iCtr, 3).Text = objSubChildXmlNode.InnerText
                                        Case "AmtClaimedBySpouse"
                                            sprTCS_Sheet1.Cells(iCtr, 4).Text = objSubChildXmlNode.InnerText
                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
            ' As with the other grids, the handler is called explicitly after the load so that
            ' values derived from the TCS grid are recomputed.
            sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        End If

        strXMLTag = "ScheduleTR1"
        objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
        If objParentXmlNode IsNot Nothing Then
            If objParentXmlNode.HasChildNodes Then
                Dim iCtr As Integer
                ' TR1Ctr packs ScheduleTR entries from row 0 and grows the sheet by one row when
                ' needed, in the same way SICtr does for ScheduleSI, so totals and flags mixed
                ' among the entries do not leave gaps.
                Dim TR1Ctr As Integer = 0
                For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                    objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                    If objChildXmlNode Is Nothing Then
                        Continue For
                    End If
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If objChildXmlNode.HasChildNodes Then
                                If TR1Ctr >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                Dim iCtrSec As Integer
                                For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objSubChildXmlNode As XmlNode
                                    objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                    If objSubChildXmlNode Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            ' Country name, country code, tax identification
                                            ' number, tax paid, tax relief and the section under
                                            ' which relief is claimed fill columns 0 to 5.
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 0).Text = objSubChildXmlNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 1).Text = objSubChildXmlNode.InnerText
                                        Case "TaxIdentificationNo"
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 2).Text = objSubChildXmlNode.InnerText
                                        Case "TaxPaidOutsideIndia"
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 3).Text = objSubChildXmlNode.InnerText
                                        Case "TaxReliefOutsideIndia"
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 4).Text = objSubChildXmlNode.InnerText
                                        Case "ReliefClaimedUsSection"
                                            sprITR2SchdTR_Sheet1.Cells(TR1Ctr, 5).Text = objSubChildXmlNode.InnerText
                                    End Select
                                Next
                                TR1Ctr = TR1Ctr + 1
                            End If
                        Case "TotalTaxPaidOutsideIndia"
                            ' The schedule-level totals, the flag and the refund details go to
                            ' single controls, copied as text as they stand.
                            txtTotTaxOnFSI.Text = objChildXmlNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = objChildXmlNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = objChildXmlNode.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            cboTR.Text = objChildXmlNode.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = objChildXmlNode.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = objChildXmlNode.InnerText
                    End Select
                Next
            End If
            ' Called after the ScheduleTR load, so the handler sees every row written above.
            sprITR2SchdTR_Change(New Object, New ChangeEventArgs(New SpreadView(sprITR2SchdTR), 0, 0))
        End If

        ' strAY is compared as a string, character by character, so the test works as a year
        ' comparison only while both values share the yyyy-yy layout. For example, "2017-18"
        ' passes because its fourth character, 7, is greater than 6, while "2015-16" fails.
        If strAY >= "2016-17" Then
            ' The business name and PAN are declared outside the loops. Each value is carried
            ' forward to every later income row until another BusinessName or BusinessPAN element
            ' replaces it, so these elements must come before the income elements of their entry.
            Dim strBusinessName As String
            Dim strBusinessPAN As String
            strXMLTag = "SchedulePTI"
            objParentXmlNode = XmlDoc.SelectSingleNode("//" + strVar + strXMLTag, nsmgr)
            ' An absent SchedulePTI ends the whole method here. This is the only path that skips
            ' the sprPTI_Change call at the end.
            If objParentXmlNode Is Nothing Then
                Exit Sub
            End If
            ' PTICtr is the next free row. In most heads it advances only when a row is actually
            ' written, so one SchedulePTIDtls entry can produce several rows, one per nonzero
            ' income head, or none at all.
            Dim PTICtr As Integer = 0
            If objParentXmlNode.HasChildNodes Then
                Dim iCtr As Integer
                For iCtr = 0 To objParentXmlNode.ChildNodes.Count - 1
                    objChildXmlNode = objParentXmlNode.ChildNodes(iCtr)
                    If objChildXmlNode Is Nothing Then
                        Continue For
                    End If
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If objChildXmlNode.HasChildNodes Then
                                If PTICtr >= sprPTI_Sheet1.RowCount Then
                                    sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                End If
                                Dim iCtrSec As Integer
                                For iCtrSec = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objSubChildXmlNode As XmlNode
                                    objSubChildXmlNode = objChildXmlNode.ChildNodes(iCtrSec)
                                    If objSubChildXmlNode Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case objSubChildXmlNode.Name.Replace(strVar, "")
                                        Case "BusinessName"
                                            strBusinessName = objSubChildXmlNode.InnerText
                                        Case "BusinessPAN"
                                            strBusinessPAN = objSubChildXmlNode.InnerText
                                        Case "IncFromHP"
                                            ' The per-head checks compare against RowCount - 1, so
                                            ' they always leave one spare row. For example, with
                                            ' RowCount 3 and PTICtr 2, the sheet grows to 4 before
                                            ' row 2 is filled.
                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                            End If
                                            ' A head is written only when its first child reads as
                                            ' a nonzero number; text that Val cannot read counts
                                            ' as zero, and the head is skipped without using a
                                            ' row. The first and second children go to columns 4
                                            ' and 5, the label goes to column 2, and column 3
                                            ' stays empty for this head.
                                            If Val(objSubChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                sprPTI_Sheet1.Cells(PTICtr, 2).Text = "House Property"
                                                sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubChildXmlNode.ChildNodes(0).InnerText
                                                sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubChildXmlNode.ChildNodes(1).InnerText
                                                PTICtr = PTICtr + 1
                                            End If
                                        Case "CapitalGainsPTI"
                                            If objChildXmlNode.HasChildNodes Then
                                                Dim iCtrThird As Integer
                                                For iCtrThird = 0 To objSubChildXmlNode.ChildNodes.Count - 1
                                                    Dim objSubThirdChildXmlNode As XmlNode
                                                    objSubThirdChildXmlNode = objSubChildXmlNode.ChildNodes(iCtrThird)
                                                    If objSubChildXmlNode Is Nothing Then
                                                        Continue For
                                                    End If
                                                    Select Case objSubThirdChildXmlNode.Name.Replace(strVar, "")
                                                        ' Short-term and long-term gains are separate
                                                        ' sub-elements under CapitalGainsPTI. Each produces
                                                        ' its own labelled row by the same
                                                        ' nonzero-first-child rule.
                                                        Case "ShortTermCG"
                                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                                            End If
                                                            If Val(objSubThirdChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                                sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                                sprPTI_Sheet1.Cells(PTICtr, 2).Text = "Short Term Capital Gain"
                                                                sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubThirdChildXmlNode.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubThirdChildXmlNode.ChildNodes(1).InnerText
                                                                PTICtr = PTICtr + 1
                                                            End If
                                                        Case "LongTermCG"
                                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                                            End If
                                                            If Val(objSubThirdChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                                sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                                sprPTI_Sheet1.Cells(PTICtr, 2).Text = "Long Term Capital Gain"
                                                                sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubThirdChildXmlNode.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubThirdChildXmlNode.ChildNodes(1).InnerText
                                                                PTICtr = PTICtr + 1
                                                            End If

                                                    End Select
                                                Next
                                            End If
                                        Case "IncClmdPTI"
                                            If objChildXmlNode.HasChildNodes Then
                                                Dim iCtrThird As Integer
                                                For iCtrThird = 0 To objSubChildXmlNode.ChildNodes.Count - 1
                                                    Dim objSubThirdChildXmlNode As XmlNode
                                                    objSubThirdChildXmlNode = objSubChildXmlNode.ChildNodes(iCtrThird)
                                                    If objSubChildXmlNode Is Nothing Then
                                                        Continue For
                                                    End If
                                                    Select Case objSubThirdChildXmlNode.Name.Replace(strVar, "")
                                                        ' Each claimed-income sub-element is handled on its
                                                        ' own. Sec23FBB follows the plain pattern, with the
                                                        ' two amounts taken from its first two children.
                                                        Case "Sec23FBB"
                                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                                            End If
                                                            If Val(objSubThirdChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                                sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                                sprPTI_Sheet1.Cells(PTICtr, 2).Text = "Sec23FBB"
                                                                sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubThirdChildXmlNode.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubThirdChildXmlNode.ChildNodes(1).InnerText
                                                                PTICtr = PTICtr + 1
                                                            End If
                                                        Case "SecBIncExmptDtl"
                                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                                            End If
                                                            ' Here the amounts sit one level deeper: the second
                                                            ' child of SecBIncExmptDtl holds the amount pair,
                                                            ' and the first child's text goes to column 3. This
                                                            ' head therefore fills all six columns when its
                                                            ' amount is nonzero.
                                                            If objSubThirdChildXmlNode.HasChildNodes Then
                                                                Dim objSubSubChildXmlNode As XmlNode
                                                                objSubSubChildXmlNode = objSubThirdChildXmlNode.ChildNodes(1)
                                                                If Val(objSubSubChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                                    sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubSubChildXmlNode.ChildNodes(0).InnerText
                                                                    sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubSubChildXmlNode.ChildNodes(1).InnerText
                                                                    sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(PTICtr, 2).Text = "SectionBIncomeExmptDetails"
                                                                    sprPTI_Sheet1.Cells(PTICtr, 3).Text = objSubThirdChildXmlNode.ChildNodes(0).InnerText
                                                                    PTICtr = PTICtr + 1
                                                                End If
                                                            End If
                                                        Case "SecCIncExmptDtl"
                                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                                            End If
                                                            If objSubThirdChildXmlNode.HasChildNodes Then
                                                                Dim objSubSubChildXmlNode As XmlNode
                                                                ' The same two-level layout as SecBIncExmptDtl is
                                                                ' read here, with the amount pair in the second
                                                                ' child and column 3 taken from the first child.
                                                                objSubSubChildXmlNode = objSubThirdChildXmlNode.ChildNodes(1)
                                                                If Val(objSubSubChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                                    sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubSubChildXmlNode.ChildNodes(0).InnerText
                                                                    sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubSubChildXmlNode.ChildNodes(1).InnerText
                                                                    sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(PTICtr, 2).Text = "SectionCIncomeExmptDetails"
                                                                    sprPTI_Sheet1.Cells(PTICtr, 3).Text = objSubThirdChildXmlNode.ChildNodes(0).InnerText
                                                                End If
                                                            End If
                                                            PTICtr = PTICtr + 1
                                                    End Select
                                                Next
                                            End If
                                        Case "IncOthSrc"
                                            If PTICtr >= sprPTI_Sheet1.RowCount - 1 Then
                                                sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                                            End If
                                            ' Income from other sources follows the plain pattern:
                                            ' a nonzero first child writes one row labelled "Other
                                            ' Sources", with the two amounts in columns 4 and 5.
                                            If Val(objSubChildXmlNode.ChildNodes(0).InnerText) <> 0 Then
                                                sprPTI_Sheet1.Cells(PTICtr, 0).Text = strBusinessName
                                                sprPTI_Sheet1.Cells(PTICtr, 1).Text = strBusinessPAN
                                                sprPTI_Sheet1.Cells(PTICtr, 2).Text = "Other Sources"
                                                sprPTI_Sheet1.Cells(PTICtr, 4).Text = objSubChildXmlNode.ChildNodes(0).InnerText
                                                sprPTI_Sheet1.Cells(PTICtr, 5).Text = objSubChildXmlNode.ChildNodes(1).InnerText
                                                PTICtr = PTICtr + 1
                                            End If

                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
        End If
        ' The handler is called with Nothing for both sender and arguments, unlike the other
        ' handler calls, which pass a synthetic ChangeEventArgs. It runs when the year test fails
        ' as well as when SchedulePTI was loaded, because only the missing-schedule exit bypasses
        ' it.
        sprPTI_Change(Nothing, Nothing)

    End Sub

End Class
