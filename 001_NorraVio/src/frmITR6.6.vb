' Copies three schedules from an XML return document into this form's spread sheets and text
' boxes. Each method finds one element with a descendant XPath search built from the prefix strVar
' and an element name. It then walks that element's children, strips the prefix from each child's
' name, and routes the text to a fixed cell or text box chosen by that name. For the TDS3 and TCS
' sheets, the sheet row is the child's position under the schedule element. All three methods use
' On Error Resume Next, so a missing child or a bad index skips only the failing statement. The
' caller must pass a namespace manager that resolves the prefix carried in strVar.
Imports System
Imports System.Xml
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprTDS26QB_Sheet1 with one row per child of the RootNodeName element. Only
    ''' TDS3onOthThanSal children are read, and row N takes the Nth child, so any other sibling
    ''' leaves its row unwritten.
    ''' </summary>
    Private Sub ImportScheduleTDS3(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim nodeList As XmlNode
        Dim nodeListLvl2 As XmlNode
        Dim nodeListLvl3 As XmlNode
        Dim intCnt As Integer
        ' Every later statement relies on this: a NullReferenceException or an out-of-range index
        ' aborts only that assignment, and the loop goes on with the next element.
        On Error Resume Next

        ' With a prefix of "p:" and a root name of "ScheduleTDS3", the XPath is
        ' "//p:ScheduleTDS3". SelectSingleNode returns the first match in document order, or
        ' Nothing.
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If nodeList Is Nothing Then
            Exit Sub
        End If

        If nodeList.HasChildNodes Then
            ' The sheet is resized only above three children. Five children give RowCount = 5;
            ' with three or fewer, the current row count and any older cell text beyond the new
            ' entries stay as they are.
            If nodeList.ChildNodes.Count > 3 Then
                sprTDS26QB_Sheet1.RowCount = nodeList.ChildNodes.Count
            End If
            For intCnt = 0 To nodeList.ChildNodes.Count - 1
                nodeListLvl2 = nodeList.ChildNodes(intCnt)
                If Not nodeListLvl2 Is Nothing Then
                    ' Element names keep their prefix as written, so the prefix is removed before
                    ' matching. Replace removes every occurrence of strVar, not only the leading
                    ' one.
                    Select Case nodeListLvl2.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSal"
                            If nodeListLvl2.HasChildNodes Then
                                Dim intCnt1 As Integer
                                For intCnt1 = 0 To nodeListLvl2.ChildNodes.Count - 1
                                    nodeListLvl3 = nodeListLvl2.ChildNodes(intCnt1)
                                    If Not nodeListLvl3 Is Nothing Then
                                        Select Case nodeListLvl3.Name.Replace(strVar, "")
                                            Case "TDSCreditName"
                                                ' ChildNodes(0) is the element's text node. A code
                                                ' of "S" or "O" becomes a display label, and any
                                                ' other value blanks the cell.
                                                If nodeListLvl3.ChildNodes(0).InnerText = "S" Then
                                                    sprTDS26QB_Sheet1.Cells(intCnt, 0).Text = "S - Self"
                                                ElseIf nodeListLvl3.ChildNodes(0).InnerText = "O" Then
                                                    sprTDS26QB_Sheet1.Cells(intCnt, 0).Text = "O - Other PAN"
                                                Else
                                                    sprTDS26QB_Sheet1.Cells(intCnt, 0).Text = ""
                                                End If
                                            Case "EmployerOrDeductorOrCollectDetlTds3"
                                                ' Columns 1 and 2 are filled by position from the
                                                ' first and second child elements, so their order in
                                                ' the document decides which column each value lands
                                                ' in.
                                                sprTDS26QB_Sheet1.Cells(intCnt, 1).Text = IIf(nodeListLvl3.ChildNodes(0) Is Nothing, 0, nodeListLvl3.ChildNodes(0).InnerText)
                                                sprTDS26QB_Sheet1.Cells(intCnt, 2).Text = IIf(nodeListLvl3.ChildNodes(1) Is Nothing, 0, nodeListLvl3.ChildNodes(1).InnerText)
                                            Case "UniqueTDSCerNo"
                                                sprTDS26QB_Sheet1.Cells(intCnt, 3).Text = nodeListLvl3.InnerText
                                            Case "DeductedYr"
                                                sprTDS26QB_Sheet1.Cells(intCnt, 4).Text = nodeListLvl3.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS26QB_Sheet1.Cells(intCnt, 5).Text = nodeListLvl3.InnerText
                                            Case "TaxDeductCreditDtls"
                                                Dim intCnt2 As Integer
                                                ' Inside TaxDeductCreditDtls, children are matched
                                                ' by name, not position. Their order does not
                                                ' matter, and each one lands in its own column from
                                                ' 6 to 13.
                                                For intCnt2 = 0 To nodeListLvl3.ChildNodes.Count - 1
                                                    Select Case nodeListLvl3.ChildNodes(intCnt2).Name.Replace(strVar, "")
                                                        Case "TaxDeductedOwnHands"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 6).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxDeductedIncome"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 7).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxDeductedTDS"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 8).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxDeductedSpouseOthPrsnPAN"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 9).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxClaimedOwnHands"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 10).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxClaimedIncome"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 11).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxClaimedTDS"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 12).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                        Case "TaxClaimedSpouseOthPrsnPAN"
                                                            sprTDS26QB_Sheet1.Cells(intCnt, 13).Text = nodeListLvl3.ChildNodes(intCnt2).InnerText
                                                    End Select

                                                Next intCnt2
                                            ' The carried-forward amount goes to column 14, the
                                            ' last column this method writes.
                                            Case "AmtCarriedFwd"
                                                sprTDS26QB_Sheet1.Cells(intCnt, 14).Text = nodeListLvl3.InnerText
                                        End Select
                                    End If
                                Next intCnt1
                            End If
                    End Select
                End If
            Next intCnt
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the TDS3 import, but for TCSDetails children into sprTCS_Sheet1.
    ''' The four amounts are stored as numbers through Val rather than as text.
    ''' </summary>
    Private Sub ImportScheduleTCS(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim nodeList As XmlNode
        Dim nodeListLvl2 As XmlNode
        Dim nodeListLvl3 As XmlNode
        Dim intCnt As Integer

        On Error Resume Next

        nodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If nodeList Is Nothing Then
            Exit Sub
        End If

        If nodeList.HasChildNodes Then
            If nodeList.ChildNodes.Count > 3 Then
                sprTCS_Sheet1.RowCount = nodeList.ChildNodes.Count
            End If
            For intCnt = 0 To nodeList.ChildNodes.Count - 1
                nodeListLvl2 = nodeList.ChildNodes(intCnt)
                If Not nodeListLvl2 Is Nothing Then
                    Select Case nodeListLvl2.Name.Replace(strVar, "")
                        Case "TCSDetails"
                            If nodeListLvl2.HasChildNodes Then
                                Dim intCnt1 As Integer
                                For intCnt1 = 0 To nodeListLvl2.ChildNodes.Count - 1
                                    nodeListLvl3 = nodeListLvl2.ChildNodes(intCnt1)
                                    If Not nodeListLvl3 Is Nothing Then
                                        Select Case nodeListLvl3.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                ' These two columns are read by position with no
                                                ' null check. If a second child is missing, the
                                                ' error handler skips column 1 and leaves it
                                                ' unchanged.
                                                sprTCS_Sheet1.Cells(intCnt, 0).Text = nodeListLvl3.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(intCnt, 1).Text = nodeListLvl3.ChildNodes(1).InnerText
                                            Case "DeductedYr"
                                                sprTCS_Sheet1.Cells(intCnt, 2).Text = nodeListLvl3.InnerText
                                            Case "BroughtFwdTCSAmt"
                                                ' Val reads the leading numeric part and returns a
                                                ' Double. "1500" gives 1500, an empty string gives
                                                ' 0, and "1,500" gives 1 because the comma stops the
                                                ' parse.
                                                sprTCS_Sheet1.Cells(intCnt, 3).Value = Val(nodeListLvl3.InnerText)
                                            Case "TotalTCS"
                                                sprTCS_Sheet1.Cells(intCnt, 4).Value = Val(nodeListLvl3.InnerText)
                                            Case "AmtTCSClaimedThisYear"
                                                sprTCS_Sheet1.Cells(intCnt, 5).Value = Val(nodeListLvl3.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTCS_Sheet1.Cells(intCnt, 6).Value = Val(nodeListLvl3.InnerText)
                                        End Select
                                    End If
                                Next intCnt1
                            End If
                    End Select
                End If
            Next intCnt
        End If
    End Sub

    ''' <summary>
    ''' Fills the MATC text boxes and sprMATC_Sheet1. RootNodeName is not used; the search name is
    ''' fixed to ScheduleMATC. Unlike the other two imports, rows here are chosen from the
    ''' assessment year text, not from the child's position.
    ''' </summary>
    Private Sub ImportScheduleMATC(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim nodeList As XmlNode
        Dim nodeListLvl2 As XmlNode
        Dim intCnt As Integer
        ' Perow is set only when a listed year matches and is not reset between iterations. An
        ' unlisted year therefore writes to the row of the previous match, or to row 0 if nothing
        ' has matched yet.
        Dim Perow As Integer

        On Error Resume Next

        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMATC", nsmgr)

        If nodeList Is Nothing Then
            Exit Sub
        End If
        For intCnt = 0 To nodeList.ChildNodes.Count - 1
            nodeListLvl2 = nodeList.ChildNodes(intCnt)

            If Not nodeListLvl2 Is Nothing Then
                Select Case nodeListLvl2.Name.Replace(strVar, "")
                    Case "TaxUs115JBCurrAssYr"
                        ' The Double from Val is converted back to text for the box. "12,500"
                        ' shows as "12", and a non-numeric value shows as "0".
                        txtTaxUs115JBCurrAssYr.Text = Val(nodeListLvl2.InnerText)
                    Case "TaxOthProvCurrAssYr"
                        txtTaxOthProvCurrAssYr.Text = Val(nodeListLvl2.InnerText)
                    Case "AmtOfTaxWithCred"
                        txtAmtOfTaxWithCred.Text = Val(nodeListLvl2.InnerText)
                    Case "UtilMATCredAvl"
                        ' The first child holds the year label. Rows count up one per year from
                        ' "2008-09" at row 0 to "2017-18" at row 9.
                        Select Case nodeListLvl2.ChildNodes(0).InnerText
                            Case "2008-09"
                                Perow = 0
                            Case "2009-10"
                                Perow = 1
                            Case "2010-11"
                                Perow = 2
                            Case "2011-12"
                                Perow = 3
                            Case "2012-13"
                                Perow = 4
                            Case "2013-14"
                                Perow = 5
                            Case "2014-15"
                                Perow = 6
                            Case "2015-16"
                                Perow = 7
                            Case "2016-17"
                                Perow = 8
                            Case "2017-18"
                                Perow = 9
                        End Select
                        ' The year entry's children are read by position: the 2nd, 3rd and 5th go
                        ' to columns 2, 3 and 5. The 4th child is not read here.
                        sprMATC_Sheet1.Cells(Perow, 2).Value = Val(nodeListLvl2.ChildNodes(1).InnerText)
                        sprMATC_Sheet1.Cells(Perow, 3).Value = Val(nodeListLvl2.ChildNodes(2).InnerText)
                        sprMATC_Sheet1.Cells(Perow, 5).Value = Val(nodeListLvl2.ChildNodes(4).InnerText)
                    Case "MATCredGrossCurAY"
                        ' Row 10 sits after the ten per-year rows and holds current-year figures:
                        ' the gross credit in column 2 and the carried-forward balance in column
                        ' 6.
                        sprMATC_Sheet1.Cells(10, 2).Value = Val(nodeListLvl2.InnerText)
                    Case "BalMATCredCFCurAY"
                        sprMATC_Sheet1.Cells(10, 6).Value = Val(nodeListLvl2.InnerText)
                    ' These total elements are matched so that they fall into an empty branch.
                    ' Nothing from them is copied into the form.
                    Case "TotMatCredGross"
                    Case "TotMatCredSetOff"
                    Case "TotMatCredBF"
                    Case "TotMatCredUtilCurrYr"
                    Case "TotBalMATCredCF"
                    Case "AmtTaxCredUs115JAA"
                        txtAmtTaxCredUs115JAA.Text = Val(nodeListLvl2.InnerText)
                    Case "AmtMATLiabAllAssYrAvailSubseqYr"
                        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(nodeListLvl2.InnerText)

                End Select
            End If
        Next
    End Sub
End Class
