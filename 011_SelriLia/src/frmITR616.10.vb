' Two import routines copy values from a parsed XML return into this form's controls. Each one
' finds a schedule element with an XPath built from the prefix strVar and the namespace manager,
' then walks that element's direct children. For each child it strips strVar from the child's
' name, and the resulting name picks the text box, combo box or spreadsheet cell that receives the
' value. Both routines read the form-level string strAY and compare it with "2017-18" to choose
' between two row layouts. Because of On Error Resume Next, a missing child or a failed statement
' skips only that one assignment.
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Import Functions"
    ''' <summary>
    ''' Fills the MAT credit grid and its related text boxes from the first ScheduleMATC element,
    ''' one grid row per credit year.
    ''' </summary>
    Private Sub ImportScheduleMATC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, _
                                  ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' intRow is declared outside the loop, so a year that matches no Case keeps the row from
        ' the previous entry, or 0 before any entry has matched.
        Dim intRow As Integer

        ' A missing child makes XmlNodeList return Nothing, and reading InnerText on it then
        ' raises an error. Execution resumes at the next statement, so the target cell or text box
        ' keeps its old value.
        On Error Resume Next
        'get reference to the rootnode itself
        Dim xRoot As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleMATC", nsmgr)
        If xRoot Is Nothing Then
            Exit Sub
        End If
        'read specific node
        Dim ACNode As XmlNode
        ' Only direct children are visited. Text or comment nodes have names such as "#text",
        ' which match no Case and are passed over.
        For i As Integer = 0 To xRoot.ChildNodes.Count() - 1
            ACNode = xRoot.ChildNodes(i)
            If ACNode Is Nothing Then
            Else
                ' Replace removes every occurrence of strVar in the name, not only the leading
                ' one, so the Case labels are compared with the bare element names.
                Select Case ACNode.Name.Replace(strVar, "")
                    Case "TaxUs115JBCurrAssYr"
                        ' Val parses the leading numeric part of the text, so "1500" gives 1500,
                        ' "12abc" gives 12 and non-numeric text gives 0. The Double result is then
                        ' converted to a string for the Text property.
                        txtTaxUs115JBCurrAssYr.Text = Val(ACNode.InnerText)
                    Case "TaxOthProvCurrAssYr"
                        txtTaxOthProvCurrAssYr.Text = Val(ACNode.InnerText)
                    Case "AmtOfTaxWithCred"
                        txtAmtOfTaxWithCred.Text = Val(ACNode.InnerText)

                    ' Each UtilMATCredAvl element is one credit year. Child 0 holds the year
                    ' string, which selects the grid row.
                    Case "UtilMATCredAvl"
                        ' The years are fixed-format "YYYY-YY" strings, so comparing them as
                        ' strings orders them correctly; for example, "2018-19" >= "2017-18" is
                        ' true. From 2017-18 onward, row 0 is 2007-08. Before that, row 0 is
                        ' 2006-07, so each year sits one row lower, and 2010-11 is row 3 in the
                        ' newer layout but row 4 in the older one.
                        If strAY >= "2017-18" Then
                            Select Case ACNode.ChildNodes(0).InnerText
                                Case "2007-08"
                                    intRow = 0
                                Case "2008-09"
                                    intRow = 1
                                Case "2009-10"
                                    intRow = 2
                                Case "2010-11"
                                    intRow = 3
                                Case "2011-12"
                                    intRow = 4
                                Case "2012-13"
                                    intRow = 5
                                Case "2013-14"
                                    intRow = 6
                                Case "2014-15"
                                    intRow = 7
                                Case "2015-16"
                                    intRow = 8
                                Case "2016-17"
                                    intRow = 9
                                Case "2017-18"
                                    intRow = 10
                            End Select
                        Else
                            Select Case ACNode.ChildNodes(0).InnerText
                                Case "2006-07"
                                    intRow = 0
                                Case "2007-08"
                                    intRow = 1
                                Case "2008-09"
                                    intRow = 2
                                Case "2009-10"
                                    intRow = 3
                                Case "2010-11"
                                    intRow = 4
                                Case "2011-12"
                                    intRow = 5
                                Case "2012-13"
                                    intRow = 6
                                Case "2013-14"
                                    intRow = 7
                                Case "2014-15"
                                    intRow = 8
                                Case "2015-16"
                                    intRow = 9
                                Case "2016-17"
                                    intRow = 10
                            End Select
                        End If
                        ' Children 1, 2 and 4 go to columns 2, 3 and 5. Child 3 is not read, and
                        ' columns 0, 1 and 4 are not written here.
                        sprMATC_Sheet1.Cells(intRow, 2).Value = Val(ACNode.ChildNodes(1).InnerText)
                        sprMATC_Sheet1.Cells(intRow, 3).Value = Val(ACNode.ChildNodes(2).InnerText)
                        sprMATC_Sheet1.Cells(intRow, 5).Value = Val(ACNode.ChildNodes(4).InnerText)
                    ' The total nodes are recognised, but nothing is copied for them, so the
                    ' form's own values for those totals stay as they are.
                    Case "TotMatCredGross"
                    Case "TotMatCredSetOff"
                    Case "TotMatCredBF"
                    Case "TotMatCredUtilCurrYr"
                    Case "TotBalMATCredCF"
                    Case "AmtTaxCredUs115JAA"
                        txtAmtTaxCredUs115JAA.Text = Val(ACNode.InnerText)
                    Case "AmtMATLiabAllAssYrAvailSubseqYr"
                        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(ACNode.InnerText)
                End Select
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Fills the MAT flag combo boxes and column 4 of the MAT computation grid from the first
    ''' ScheduleMAT element.
    ''' </summary>
    Private Sub ImportScheduleMAT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, _
                                  ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        'get reference to the rootnode itself
        Dim xRoot As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleMAT", nsmgr)
        If xRoot Is Nothing Then
            Exit Sub
        End If
        'read specific node
        Dim ACNode As XmlNode
        For i As Integer = 0 To xRoot.ChildNodes.Count() - 1
            ACNode = xRoot.ChildNodes(i)
            If ACNode Is Nothing Then
            Else
                Select Case ACNode.Name.Replace(strVar, "")
                    Case "PLAcntPrepSchedVICompAct"
                        ' Only the exact text "1" gives "Yes". Any other text, including "0", an
                        ' empty string or "true", gives "No".
                        If ACNode.InnerText = "1" Then
                            cboPLAcntPrepSchedVICompAct.Text = "Yes"
                        Else
                            cboPLAcntPrepSchedVICompAct.Text = "No"
                        End If
                    Case "PLAcctFlg"
                        If ACNode.InnerText = "1" Then
                            cboPLAcctFlg.Text = "Yes"
                        Else
                            cboPLAcctFlg.Text = "No"
                        End If
                    Case "PLAcntPrepAsperAGM"
                        If ACNode.InnerText = "1" Then
                            cboPLAcntPrepAsperAGM.Text = "Yes"
                        Else
                            cboPLAcntPrepAsperAGM.Text = "No"
                        End If
                    Case "ProfAfterTaxPLAcnt"
                        ' This value is taken from the first child element rather than from the
                        ' node's own text, and it lands in row 0.
                        sprMAT_Sheet1.Cells(0, 4).Value = Val(ACNode.ChildNodes(0).InnerText)
                    Case "Additions"
                        ' From 2017-18 onward, 13 children fill rows 2 to 14 in order. Older
                        ' returns have 12 children and fill rows 2 to 10 and then 12 to 14,
                        ' skipping row 11, so child 9 goes to row 11 in the newer layout and to
                        ' row 12 in the older one.
                        If strAY >= "2017-18" Then
                            sprMAT_Sheet1.Cells(2, 4).Value = Val(ACNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(3, 4).Value = Val(ACNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(4, 4).Value = Val(ACNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(5, 4).Value = Val(ACNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(6, 4).Value = Val(ACNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(7, 4).Value = Val(ACNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(8, 4).Value = Val(ACNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(9, 4).Value = Val(ACNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(10, 4).Value = Val(ACNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(11, 4).Value = Val(ACNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(12, 4).Value = Val(ACNode.ChildNodes(10).InnerText)
                            sprMAT_Sheet1.Cells(13, 4).Value = Val(ACNode.ChildNodes(11).InnerText)
                            sprMAT_Sheet1.Cells(14, 4).Value = Val(ACNode.ChildNodes(12).InnerText)
                        Else
                            sprMAT_Sheet1.Cells(2, 4).Value = Val(ACNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(3, 4).Value = Val(ACNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(4, 4).Value = Val(ACNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(5, 4).Value = Val(ACNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(6, 4).Value = Val(ACNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(7, 4).Value = Val(ACNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(8, 4).Value = Val(ACNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(9, 4).Value = Val(ACNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(10, 4).Value = Val(ACNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(12, 4).Value = Val(ACNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(13, 4).Value = Val(ACNode.ChildNodes(10).InnerText)
                            sprMAT_Sheet1.Cells(14, 4).Value = Val(ACNode.ChildNodes(11).InnerText)
                        End If
                    ' From 2017-18 onward, 11 children fill rows 17 to 27. Older returns have 10
                    ' children and skip row 24, so child 7 lands in row 24 in the newer layout and
                    ' in row 25 in the older one.
                    Case "Deducts"
                        If strAY >= "2017-18" Then
                            sprMAT_Sheet1.Cells(17, 4).Value = Val(ACNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(18, 4).Value = Val(ACNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(19, 4).Value = Val(ACNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(20, 4).Value = Val(ACNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(21, 4).Value = Val(ACNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(22, 4).Value = Val(ACNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(23, 4).Value = Val(ACNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(24, 4).Value = Val(ACNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(25, 4).Value = Val(ACNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(26, 4).Value = Val(ACNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(27, 4).Value = Val(ACNode.ChildNodes(10).InnerText)
                        Else
                            sprMAT_Sheet1.Cells(17, 4).Value = Val(ACNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(18, 4).Value = Val(ACNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(19, 4).Value = Val(ACNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(20, 4).Value = Val(ACNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(21, 4).Value = Val(ACNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(22, 4).Value = Val(ACNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(23, 4).Value = Val(ACNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(25, 4).Value = Val(ACNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(26, 4).Value = Val(ACNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(27, 4).Value = Val(ACNode.ChildNodes(9).InnerText)
                        End If
                    ' These two totals are single values read from the node's own text, and they
                    ' go below the deduction rows in rows 28 and 29.
                    Case "BookProfUs115JB"
                        sprMAT_Sheet1.Cells(28, 4).Value = Val(ACNode.InnerText)
                    Case "TaxPayableUs115JB"
                        sprMAT_Sheet1.Cells(29, 4).Value = Val(ACNode.InnerText)
                End Select
            End If
        Next i
    End Sub

#End Region

End Class
