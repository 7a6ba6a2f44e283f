' Copies values from an XML return document into this form's text boxes and grid sheets, one
' schedule section per method. Each method finds its section element anywhere in the document with
' an XPath query through the given namespace manager, walks that element's direct children, and
' picks the target control by the child's name with strVar removed. The methods share no state
' except the form controls they write to, so each can run on its own. Numbers go through Val, so
' any text that is not numeric becomes 0 instead of failing.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the exempt-income text boxes and the firm/AOP profit-share grid from the ScheduleEI
    ''' section; RootNodeName is not used because the section name is fixed.
    ''' </summary>
    Private Sub ImportScheduleEI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as reading InnerText of a child node that does not exist, skips
        ' only that statement, so the import carries on with the next field instead of stopping.
        On Error Resume Next
        Dim lngLastRow As Integer = 0
        Dim ChildNode As XmlNode
        Dim objNode As XmlNode
        Dim IntCount As Integer
        ' The leading "//" searches the whole document and takes the first match, so the section
        ' may sit at any depth. When no such element exists the form is left as it is.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            For IntCount = 0 To ChildNode.ChildNodes.Count - 1
                objNode = ChildNode.ChildNodes(IntCount)
                If Not objNode Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one, and the result must match a case label exactly.
                    Dim ChildNodeName As String = objNode.Name.Replace(strVar, "")
                    Select Case ChildNodeName
                        Case "InterestInc"
                            ' Val reads the leading number from the text, so "1500" gives 1500 and
                            ' an empty or non-numeric value gives 0; the number is then shown as
                            ' text.
                            txtInterestExmptIncome.Text = Val(objNode.InnerText)
                        Case "DividendInc"
                            txtDividendExmptIncome.Text = Val(objNode.InnerText)
                        Case "LTCGWhereSTTPaid"
                            txtLTCGExmptIncome.Text = Val(objNode.InnerText)
                        Case "GrossAgriRecpt"
                            txtGrossAgri.Text = Val(objNode.InnerText)
                        Case "ExpIncAgri"
                            txtExpenditureIncome.Text = Val(objNode.InnerText)
                        Case "UnabAgriLossPrev8"
                            txtUnabsorbedAgriIncome.Text = Val(objNode.InnerText)
                        Case "NetAgriIncOrOthrIncRule7"
                            ' Copied as raw text without Val, so this field keeps whatever the XML
                            ' holds, including non-numeric content.
                            txtNetAgriIncome.Text = objNode.InnerText
                        Case "ShareOfProfitFirmAOPDtls"
                            ' lngLastRow counts the share entries written so far. The first two go
                            ' into rows 0 and 1 as the sheet already has them; from the third
                            ' entry on (lngLastRow = 2) the row count is raised to lngLastRow + 1,
                            ' here 3, before writing.
                            If lngLastRow > 1 Then
                                sprAOPShare_Sheet1.RowCount = lngLastRow + 1
                            End If
                            ' Each share entry holds the firm name in its first child and the
                            ' amount in its second.
                            sprAOPShare_Sheet1.Cells(lngLastRow, 0).Text = objNode.ChildNodes(0).InnerText
                            sprAOPShare_Sheet1.Cells(lngLastRow, 1).Value = Val(objNode.ChildNodes(1).InnerText)
                            lngLastRow = lngLastRow + 1
                            ' The grid's change handler is called by hand after every row so
                            ' anything it derives from the grid is refreshed as rows arrive.
                            sprAOPShare_Change(sprAOPShare, Nothing)
                        Case "Others"
                            txtOtherExemptIncome.Text = Val(objNode.InnerText)
                        Case "TotalExemptInc"
                            txtISchEITotal.Text = Val(objNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the TDS detail rows found under the RootNodeName section into sprTDS16A, one grid row
    ''' per child of that section.
    ''' </summary>
    Private Sub ImportScheduleTDS2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim RowCount As Integer = 0
        Dim ChildNode As XmlNode
        Dim objNode As XmlNode
        Dim IntCount As Integer
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            ' The sheet is only enlarged when there are more than three children; with three or
            ' fewer it keeps its current row count.
            If ChildNode.ChildNodes.Count > 3 Then
                sprTDS16A_Sheet1.RowCount = ChildNode.ChildNodes.Count
            End If
            ' The grid row is the child's position among all children of the section, so a child
            ' with another name still takes up a row and leaves it blank. For example, with
            ' children [TDSonOthThanSal, other, TDSonOthThanSal] the entries go to rows 0 and 2.
            For IntCount = 0 To ChildNode.ChildNodes.Count - 1
                objNode = ChildNode.ChildNodes(IntCount)
                If Not objNode Is Nothing Then
                    Dim ChildNodeName As String = objNode.Name.Replace(strVar, "")
                    Select Case ChildNodeName
                        Case "TDSonOthThanSal"
                            If objNode.HasChildNodes Then
                                For Cnt As Integer = 0 To objNode.ChildNodes.Count - 1
                                    Dim ChildCount As XmlNode
                                    ChildCount = objNode.ChildNodes(Cnt)
                                    If Not ChildCount Is Nothing Then
                                        Select Case ChildCount.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                ' The deductor element holds two values in order,
                                                ' written to columns 0 and 1; the fields after it
                                                ' fill columns 2 to 7.
                                                sprTDS16A_Sheet1.Cells(IntCount, 0).Text = ChildCount.ChildNodes(0).InnerText
                                                sprTDS16A_Sheet1.Cells(IntCount, 1).Text = ChildCount.ChildNodes(1).InnerText
                                            Case "UniqueTDSCerNo"
                                                sprTDS16A_Sheet1.Cells(IntCount, 2).Text = ChildCount.InnerText
                                            Case "DeductedYr"
                                                sprTDS16A_Sheet1.Cells(IntCount, 3).Text = ChildCount.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS16A_Sheet1.Cells(IntCount, 4).Value = Val(ChildCount.InnerText)
                                            Case "TotTDSOnAmtPaidCY"
                                                sprTDS16A_Sheet1.Cells(IntCount, 5).Value = Val(ChildCount.InnerText)
                                            Case "ClaimOutOfTotTDSOnAmtPaid"
                                                sprTDS16A_Sheet1.Cells(IntCount, 6).Value = Val(ChildCount.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTDS16A_Sheet1.Cells(IntCount, 7).Value = Val(ChildCount.InnerText)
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
    ''' Same pattern as the TDS import above, but for TDS3onOthThanSal entries under the
    ''' RootNodeName section, written to sprTDS26QB with the same eight-column layout.
    ''' </summary>
    Private Sub ImportScheduleTDS3(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim objNode As XmlNode
        Dim IntCount As Integer
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            If ChildNode.ChildNodes.Count > 3 Then
                sprTDS26QB_Sheet1.RowCount = ChildNode.ChildNodes.Count
            End If
            For IntCount = 0 To ChildNode.ChildNodes.Count - 1
                objNode = ChildNode.ChildNodes(IntCount)
                If Not objNode Is Nothing Then
                    Dim ChildNodeName As String = objNode.Name.Replace(strVar, "")
                    Select Case ChildNodeName
                        Case "TDS3onOthThanSal"
                            If objNode.HasChildNodes Then
                                For Cnt As Integer = 0 To objNode.ChildNodes.Count - 1
                                    Dim ChildCount As XmlNode
                                    ChildCount = objNode.ChildNodes(Cnt)
                                    If Not ChildCount Is Nothing Then
                                        Select Case ChildCount.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetlTds3"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 0).Text = IIf(ChildCount.ChildNodes(0) Is Nothing, 0, ChildCount.ChildNodes(0).InnerText)
                                                sprTDS26QB_Sheet1.Cells(IntCount, 1).Text = IIf(ChildCount.ChildNodes(1) Is Nothing, 0, ChildCount.ChildNodes(1).InnerText)
                                            Case "UniqueTDSCerNo"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 2).Text = ChildCount.InnerText
                                            Case "DeductedYr"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 3).Text = ChildCount.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 4).Value = Val(ChildCount.InnerText)
                                            Case "TotTDSOnAmtPaidCY"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 5).Value = Val(ChildCount.InnerText)
                                            Case "ClaimOutOfTotTDSOnAmtPaid"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 6).Value = Val(ChildCount.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTDS26QB_Sheet1.Cells(IntCount, 7).Value = Val(ChildCount.InnerText)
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
    ''' Loads tax-collected-at-source entries (TCSDetails) into sprTCS. Row placement follows the
    ''' TDS imports, but there are seven columns because this layout has no certificate-number
    ''' field.
    ''' </summary>
    Private Sub ImportScheduleTCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim objNode As XmlNode
        Dim IntCount As Integer
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            ' With three or fewer children the existing row count is kept, as in the TDS imports.
            If ChildNode.ChildNodes.Count > 3 Then
                sprTCS_Sheet1.RowCount = ChildNode.ChildNodes.Count
            End If
            For IntCount = 0 To ChildNode.ChildNodes.Count - 1
                objNode = ChildNode.ChildNodes(IntCount)
                If Not objNode Is Nothing Then
                    Dim ChildNodeName As String = objNode.Name.Replace(strVar, "")
                    Select Case ChildNodeName
                        Case "TCSDetails"
                            If objNode.HasChildNodes Then
                                For Cnt As Integer = 0 To objNode.ChildNodes.Count - 1
                                    Dim ChildCount As XmlNode
                                    ChildCount = objNode.ChildNodes(Cnt)
                                    If Not ChildCount Is Nothing Then
                                        Select Case ChildCount.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTCS_Sheet1.Cells(IntCount, 0).Text = ChildCount.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(IntCount, 1).Text = ChildCount.ChildNodes(1).InnerText
                                            Case "DeductedYr"
                                                sprTCS_Sheet1.Cells(IntCount, 2).Text = ChildCount.InnerText
                                            Case "BroughtFwdTCSAmt"
                                                sprTCS_Sheet1.Cells(IntCount, 3).Value = Val(ChildCount.InnerText)
                                            Case "TotalTCS"
                                                sprTCS_Sheet1.Cells(IntCount, 4).Value = Val(ChildCount.InnerText)
                                            Case "AmtTCSClaimedThisYear"
                                                sprTCS_Sheet1.Cells(IntCount, 5).Value = Val(ChildCount.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTCS_Sheet1.Cells(IntCount, 6).Value = Val(ChildCount.InnerText)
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
    ''' Fills the MAT credit text boxes and the sprMATC grid from the ScheduleMATC section;
    ''' RootNodeName is not used. There is no HasChildNodes check, but an element without children
    ''' makes the loop run zero times.
    ''' </summary>
    Private Sub ImportScheduleMATC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim objNode As XmlNode
        Dim IntCount As Integer
        Dim rowCntr As Integer
        ' As in ScheduleEI, the "//" query takes the first ScheduleMATC element anywhere in the
        ' document.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMATC", nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        For IntCount = 0 To ChildNode.ChildNodes.Count - 1
            objNode = ChildNode.ChildNodes(IntCount)
            If Not objNode Is Nothing Then
                Dim ChildNodeName As String = objNode.Name.Replace(strVar, "")
                Select Case ChildNodeName
                    Case "TaxUs115JBCurrAssYr"
                        txtTaxUs115JBCurrAssYr.Text = Val(objNode.InnerText)
                    Case "TaxOthProvCurrAssYr"
                        txtTaxOthProvCurrAssYr.Text = Val(objNode.InnerText)
                    Case "AmtOfTaxWithCred"
                        txtAmtOfTaxWithCred.Text = Val(objNode.InnerText)
                    Case "UtilMATCredAvl"
                        ' The assessment year in the first child chooses a fixed grid row, for
                        ' example "2009-10" gives row 3. A year not listed leaves rowCntr at its
                        ' last value, which is 0 before any match, so that entry writes over an
                        ' earlier row.
                        Select Case objNode.ChildNodes(0).InnerText
                            Case "2006-07"
                                rowCntr = 0
                            Case "2007-08"
                                rowCntr = 1
                            Case "2008-09"
                                rowCntr = 2
                            Case "2009-10"
                                rowCntr = 3
                            Case "2010-11"
                                rowCntr = 4
                            Case "2011-12"
                                rowCntr = 5
                            Case "2012-13"
                                rowCntr = 6
                            Case "2013-14"
                                rowCntr = 7
                            Case "2014-15"
                                rowCntr = 8
                            Case "2015-16"
                                rowCntr = 9
                        End Select
                        ' Children 1, 2 and 4 go to columns 2, 3 and 5; child 3 and columns 0, 1
                        ' and 4 are not written here.
                        sprMATC_Sheet1.Cells(rowCntr, 2).Value = Val(objNode.ChildNodes(1).InnerText)
                        sprMATC_Sheet1.Cells(rowCntr, 3).Value = Val(objNode.ChildNodes(2).InnerText)
                        sprMATC_Sheet1.Cells(rowCntr, 5).Value = Val(objNode.ChildNodes(4).InnerText)
                    ' These total nodes are matched so they are recognised, but nothing is
                    ' written, so the grid's totals do not come from the file.
                    Case "TotMatCredGross"
                    Case "TotMatCredSetOff"
                    Case "TotMatCredBF"
                    Case "TotMatCredUtilCurrYr"
                    Case "TotBalMATCredCF"
                    Case "AmtTaxCredUs115JAA"
                        txtAmtTaxCredUs115JAA.Text = Val(objNode.InnerText)
                    Case "AmtMATLiabAllAssYrAvailSubseqYr"
                        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(objNode.InnerText)

                End Select
            End If
        Next
    End Sub
End Class
