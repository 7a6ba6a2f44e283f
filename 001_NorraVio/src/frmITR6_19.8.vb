' Two routines copy sections of an imported XML return into this form's text boxes, combo boxes
' and grids. Each finds its section by an element name with the strVar prefix, walks that
' section's direct children, strips the prefix from each child's name and picks the target control
' by that name. Numbers pass through Val, so blank or non-numeric text becomes 0. Because of On
' Error Resume Next, a missing child or a failed write skips only that one statement, and the
' import continues. ImportScheduleMAT reads strAY to choose between two row layouts, so strAY must
' be set before it runs.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the ScheduleMATC section into the credit text boxes and sprMATC_Sheet1. Grid rows 0
    ''' to 10 hold one prior year each, and row 11 holds the current year.
    ''' </summary>
    Private Sub ImportScheduleMATC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CurNode As XmlNode
        Dim ChildNode As XmlNode
        Dim ctr As Integer
        Dim intSheet As Integer

        ' If a UtilMATCredAvl entry has fewer than five children, the failing ChildNodes lookup
        ' skips only that statement. The remaining cells and elements are still imported.
        On Error Resume Next
        ' The "//" search looks at any depth and takes only the first match. With strVar "p:", the
        ' path is "//p:ScheduleMATC", and nsmgr must map the prefix "p" for the query to resolve.
        CurNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMATC", nsmgr)
        If CurNode Is Nothing Then Exit Sub

        For ctr = 0 To CurNode.ChildNodes.Count - 1
            ChildNode = CurNode.ChildNodes(ctr)

            If Not ChildNode Is Nothing Then

                ' Replace removes strVar wherever it occurs in the name. For example,
                ' "p:AmtOfTaxWithCred" becomes "AmtOfTaxWithCred". Names that match no Case are
                ' ignored.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "TaxUs115JBCurrAssYr"
                        ' Val reads only the leading number. "1500.50" gives 1500.5, and "" gives
                        ' 0. With Option Strict Off, the Double is converted to text on
                        ' assignment.
                        txtTaxUs115JBCurrAssYr.Text = Val(ChildNode.InnerText)

                    Case "TaxOthProvCurrAssYr"
                        txtTaxOthProvCurrAssYr.Text = Val(ChildNode.InnerText)

                    Case "AmtOfTaxWithCred"
                        txtAmtOfTaxWithCred.Text = Val(ChildNode.InnerText)

                    Case "UtilMATCredAvl"
                        ' The first child holds the year label, which picks the grid row.
                        ' "2008-09" goes to row 0 and each later year moves down one row, so
                        ' "2018-19" goes to row 10.
                        Select Case ChildNode.ChildNodes(0).InnerText
                            Case "2008-09"
                                intSheet = 0
                            Case "2009-10"
                                intSheet = 1
                            Case "2010-11"
                                intSheet = 2
                            Case "2011-12"
                                intSheet = 3
                            Case "2012-13"
                                intSheet = 4
                            Case "2013-14"
                                intSheet = 5
                            Case "2014-15"
                                intSheet = 6
                            Case "2015-16"
                                intSheet = 7
                            Case "2016-17"
                                intSheet = 8
                            Case "2017-18"
                                intSheet = 9
                            Case "2018-19"
                                intSheet = 10
                        End Select

                        ' Children 1, 2 and 4 of the entry are written to columns 2, 3 and 5 of
                        ' the row chosen above.
                        sprMATC_Sheet1.Cells(intSheet, 2).Value = Val(ChildNode.ChildNodes(1).InnerText)
                        sprMATC_Sheet1.Cells(intSheet, 3).Value = Val(ChildNode.ChildNodes(2).InnerText)
                        sprMATC_Sheet1.Cells(intSheet, 5).Value = Val(ChildNode.ChildNodes(4).InnerText)

                    Case "MATCredGrossCurAY"
                        ' Row 11 comes after the eleven year rows. Its gross credit goes in column
                        ' 2 and its carried-forward balance in column 6.
                        sprMATC_Sheet1.Cells(11, 2).Value = Val(ChildNode.InnerText)

                    Case "BalMATCredCFCurAY"
                        sprMATC_Sheet1.Cells(11, 6).Value = Val(ChildNode.InnerText)

                    ' These total elements are matched on purpose but do nothing, so they leave
                    ' the form unchanged. They also do not fall through to another case.
                    Case "TotMatCredGross"

                    Case "TotMatCredSetOff"

                    Case "TotMatCredBF"

                    Case "TotMatCredUtilCurrYr"

                    Case "TotBalMATCredCF"

                    Case "AmtTaxCredUs115JAA"
                        txtAmtTaxCredUs115JAA.Text = Val(ChildNode.InnerText)

                    Case "AmtMATLiabAllAssYrAvailSubseqYr"
                        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(ChildNode.InnerText)
                End Select
            End If
        Next


    End Sub
    ''' <summary>
    ''' Copies the ScheduleMAT section into three yes/no combo boxes and column 4 of sprMAT_Sheet1.
    ''' It fills the profit, additions, deductions and book-profit rows in their fixed order.
    ''' </summary>
    Private Sub ImportScheduleMAT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CurNode As XmlNode
        Dim ChildNode As XmlNode
        Dim ctr As Integer
        On Error Resume Next
        CurNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMAT", nsmgr)
        If CurNode Is Nothing Then Exit Sub

        For ctr = 0 To CurNode.ChildNodes.Count - 1
            ChildNode = CurNode.ChildNodes(ctr)

            If Not ChildNode Is Nothing Then

                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "PLAcntPrepSchedVICompAct"
                        ' Only the exact text "1" gives "Yes". Any other value, including "0" or
                        ' an empty element, gives "No". The next two flags follow the same rule.
                        If ChildNode.InnerText = "1" Then
                            cboPLAcntPrepSchedVICompAct.Text = "Yes"
                        Else
                            cboPLAcntPrepSchedVICompAct.Text = "No"
                        End If

                    Case "PLAcctFlg"
                        If ChildNode.InnerText = "1" Then
                            cboPLAcctFlg.Text = "Yes"
                        Else
                            cboPLAcctFlg.Text = "No"
                        End If

                    Case "PLAcntPrepAsperAGM"
                        If ChildNode.InnerText = "1" Then
                            cboPLAcntPrepAsperAGM.Text = "Yes"
                        Else
                            cboPLAcntPrepAsperAGM.Text = "No"
                        End If

                    Case "ProfAfterTaxPLAcnt"
                        ' This element is a container, so its value is read from its first child
                        ' rather than from its own InnerText.
                        sprMAT_Sheet1.Cells(0, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)

                    Case "Additions"
                        ' This is a string comparison, which orders correctly because every label
                        ' has the same "YYYY-YY" form. For example, "2018-19" >= "2017-18" is true
                        ' and "2016-17" >= "2017-18" is false. In the newer layout, fourteen
                        ' children fill rows 2 to 15 in order.
                        If strAY >= "2017-18" Then
                            sprMAT_Sheet1.Cells(2, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(3, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(4, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(5, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(6, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(7, 4).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(8, 4).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(9, 4).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(10, 4).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(11, 4).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(12, 4).Value = Val(ChildNode.ChildNodes(10).InnerText)
                            sprMAT_Sheet1.Cells(13, 4).Value = Val(ChildNode.ChildNodes(11).InnerText)
                            sprMAT_Sheet1.Cells(14, 4).Value = Val(ChildNode.ChildNodes(12).InnerText)
                            sprMAT_Sheet1.Cells(15, 4).Value = Val(ChildNode.ChildNodes(13).InnerText)
                        Else
                            ' The older layout has twelve children. The first nine fill rows 2 to
                            ' 10, and the last three skip row 11 to fill rows 12 to 14, so rows 11
                            ' and 15 keep their previous values.
                            sprMAT_Sheet1.Cells(2, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(3, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(4, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(5, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(6, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(7, 4).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(8, 4).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(9, 4).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(10, 4).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(12, 4).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(13, 4).Value = Val(ChildNode.ChildNodes(10).InnerText)
                            sprMAT_Sheet1.Cells(14, 4).Value = Val(ChildNode.ChildNodes(11).InnerText)
                        End If
                    Case "Deducts"
                        ' In the newer layout, twelve deduction children fill rows 17 to 28 in
                        ' order.
                        If strAY >= "2017-18" Then
                            sprMAT_Sheet1.Cells(17, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(18, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(19, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(20, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(21, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(22, 4).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(23, 4).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(24, 4).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(25, 4).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(26, 4).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprMAT_Sheet1.Cells(27, 4).Value = Val(ChildNode.ChildNodes(10).InnerText)
                            sprMAT_Sheet1.Cells(28, 4).Value = Val(ChildNode.ChildNodes(11).InnerText)
                        Else
                            ' The older layout has ten children. They fill rows 17 to 23 and then
                            ' 25 to 27, so rows 24 and 28 are not written.
                            sprMAT_Sheet1.Cells(17, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprMAT_Sheet1.Cells(18, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprMAT_Sheet1.Cells(19, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprMAT_Sheet1.Cells(20, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprMAT_Sheet1.Cells(21, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprMAT_Sheet1.Cells(22, 4).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprMAT_Sheet1.Cells(23, 4).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprMAT_Sheet1.Cells(25, 4).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprMAT_Sheet1.Cells(26, 4).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprMAT_Sheet1.Cells(27, 4).Value = Val(ChildNode.ChildNodes(9).InnerText)
                        End If
                    Case "BookProfUs115JB"
                        ' Unlike the container elements around it, this value is read directly
                        ' from the element's own text.
                        sprMAT_Sheet1.Cells(29, 4).Value = Val(ChildNode.InnerText)

                    Case "FinancialStamentFlag"
                        ' This flag uses "Y" rather than "1" as its true value. Any other text
                        ' stores "No" in the grid cell.
                        If ChildNode.InnerText = "Y" Then
                            sprMAT_Sheet1.Cells(30, 4).Value = "Yes"
                        Else
                            sprMAT_Sheet1.Cells(30, 4).Value = "No"
                        End If

                    Case "AdditionsProfUs115JB"
                        ' Five children fill rows 32 to 36. Rows 31 and 37 are skipped here and in
                        ' the next case, so the deductions block starts at row 38.
                        sprMAT_Sheet1.Cells(32, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(33, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(34, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(35, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(36, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)

                    Case "DeductionsProfUs115JB"
                        sprMAT_Sheet1.Cells(38, 4).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(39, 4).Value = Val(ChildNode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(40, 4).Value = Val(ChildNode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(41, 4).Value = Val(ChildNode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(42, 4).Value = Val(ChildNode.ChildNodes(4).InnerText)

                    Case "DeemedTotalIncUs115JB"
                        ' Rows 43 and 44 close the sheet and come directly after the deductions
                        ' block, which ends at row 42.
                        sprMAT_Sheet1.Cells(43, 4).Value = Val(ChildNode.InnerText)

                    Case "TaxPayableUs115JB"
                        sprMAT_Sheet1.Cells(44, 4).Value = Val(ChildNode.InnerText)

                End Select
            End If
        Next

    End Sub
End Class
