' Loads several tax schedules from an XML return document into this form's grids, text boxes and
' combo boxes. Each import routine finds its schedule element anywhere in the document with an
' XPath made of "//", the prefix string and the schedule name, resolved through the namespace
' manager, and returns quietly when that element is absent. Child elements are told apart by name
' once the prefix is removed from it, or by position within a group, and each one is written to a
' fixed cell or control; names that match no case are ignored. Most numbers pass through Val, so
' text that is not numeric shows as 0, while the AMT schedule copies text unchanged.
Imports System.Xml
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "Yes" or "No" by ImportScheduleMAT from the schedule's 1/other flags.
    ''' </summary>
    Friend WithEvents cboPLAcntPrepAsperAGM As ComboBox
    Friend WithEvents cboPLAcntPrepSchedVICompAct As ComboBox
    ''' <summary>
    ''' This text box and the four below are filled with Val-converted amounts by
    ''' ImportScheduleMATC.
    ''' </summary>
    Friend WithEvents txtAmtMATLiabAllAssYrAvailSubseqYr As TextBox
    Friend WithEvents txtAmtTaxCredUs115JAA As TextBox
    Friend WithEvents txtAmtOfTaxWithCred As TextBox
    Friend WithEvents txtTaxOthProvCurrAssYr As TextBox
    Friend WithEvents txtTaxUs115JBCurrAssYr As TextBox
    ''' <summary>
    ''' Column 3 of this sheet is filled by ImportITRScheduleAMT, sprMAT_Sheet1 column 4 by
    ''' ImportScheduleMAT, and sprMATC_Sheet1 rows by ImportScheduleMATC.
    ''' </summary>
    Friend WithEvents sprSCHAMT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprMAT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprMATC_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 from ScheduleCYLA. A child named after an income head selects
    ''' a row from 1 to 8, and that row's columns 1–5 come from its first child's elements.
    ''' TotalCurYr, TotalLossSetOff and LossRemAftSetOff fill columns 2–4 of rows 0, 9 and 10
    ''' directly.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim childNode As XmlNode
        Dim i As Integer
        ' SNo is set only by recognised head names and is not reset for each child. An element
        ' with an unknown name, or TotalCurYr, therefore keeps the previous row: after "LTCG" sets
        ' 6, such an element goes through the row block below with row 6 again.
        Dim SNo As Integer = 0
        ' The prefix is part of the XPath, so any namespace prefix it carries has to be declared
        ' in nsmgr for the lookup to resolve.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleCYLA", nsmgr)
        If ParentNode Is Nothing Then
            Exit Sub
        End If
        If ParentNode.HasChildNodes Then
            Dim dataRow As XmlNode
            For i = 0 To ParentNode.ChildNodes.Count - 1
                dataRow = ParentNode.ChildNodes(i)
                If Not dataRow Is Nothing Then

                    ' Name returns the qualified name as written in the document, and Replace
                    ' strips the prefix from every position in it. Matching therefore works only
                    ' when the document uses the same prefix text as strVar.
                    Select Case dataRow.Name.Replace(strVar, "")
                        Case "HP"
                            SNo = 1
                        Case "BusProfExclSpecProf"
                            SNo = 2
                        Case "SpeculationIncome"
                            SNo = 3
                        Case "SpecifiedBusIncome"
                            SNo = 4
                        Case "STCG"
                            SNo = 5
                        Case "LTCG"
                            SNo = 6
                        Case "OthSrcExclRaceHorseLottery"
                            SNo = 7
                        Case "ProfitFrmRaceHorse"
                            SNo = 8
                        Case "TotalCurYr"
                            ' TotalCurYr holds the loss totals, and they go to row 0 columns 2–4.
                            ' These cells are set through Value as numbers, while the other rows
                            ' are set through Text.
                            If dataRow.HasChildNodes Then
                                For k = 0 To dataRow.ChildNodes.Count - 1
                                    If Not (dataRow.ChildNodes(k)) Is Nothing Then
                                        Select Case dataRow.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = Val(dataRow.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotalLossSetOff"
                            ' Setting -1 makes the row block below skip this element, because its
                            ' figures are written here to row 9, columns 2–4.
                            SNo = -1
                            If dataRow.HasChildNodes Then
                                For k = 0 To dataRow.ChildNodes.Count - 1
                                    If Not (dataRow.ChildNodes(k)) Is Nothing Then
                                        Select Case dataRow.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(9, 2).Text = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(9, 3).Text = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(9, 4).Text = Val(dataRow.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        Case "LossRemAftSetOff"
                            ' Again -1 keeps the row block from running, and the remaining-loss
                            ' balances go to row 10, columns 2–4.
                            SNo = -1
                            If dataRow.HasChildNodes Then
                                For k = 0 To dataRow.ChildNodes.Count - 1
                                    If Not (dataRow.ChildNodes(k)) Is Nothing Then
                                        Select Case dataRow.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(10, 2).Text = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(10, 3).Text = Val(dataRow.ChildNodes(k).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(10, 4).Text = Val(dataRow.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                    ' Only head rows 0–8 pass this test. A total element that set -1 is skipped,
                    ' while TotalCurYr passes with whatever row SNo still holds.
                    If SNo >= 0 And SNo <= 8 Then
                        If dataRow.HasChildNodes Then
                            ' Only the first child of a head element is scanned, so the figures
                            ' are expected inside one wrapper element. For example, HP gives SNo
                            ' 1, its wrapper's IncOfCurYrUnderThatHead lands in cell (1,1) and
                            ' IncOfCurYrAfterSetOff lands in (1,5).
                            For k = 0 To dataRow.ChildNodes(0).ChildNodes.Count - 1
                                childNode = dataRow.ChildNodes(0).ChildNodes(k)
                                If Not childNode Is Nothing Then
                                    Select Case childNode.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Val gives a Double that becomes the cell text, so ""
                                            ' shows as 0 and "120abc" shows as 120.
                                            sprCurrYearSetoff_Sheet1.Cells(SNo, 1).Text = Val(childNode.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(SNo, 2).Text = Val(childNode.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(SNo, 3).Text = Val(childNode.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(SNo, 4).Text = Val(childNode.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(SNo, 5).Text = Val(childNode.InnerText)

                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the MAT credit text boxes and sprMATC_Sheet1 from ScheduleMATC. Single amounts go to
    ''' text boxes, and each UtilMATCredAvl entry becomes one grid row picked by the assessment year
    ''' in its first child.
    ''' </summary>
    Private Sub ImportScheduleMATC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        ' SNo starts at 0 and is kept between entries. An entry whose year is not listed below
        ' writes over the row of the entry before it, or over row 0 if it comes first.
        Dim SNo As Integer
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleMATC", nsmgr)
        If ParentNode Is Nothing Then
            Exit Sub
        End If
        Dim dataRow As XmlNode
        For i = 0 To ParentNode.ChildNodes.Count - 1
            dataRow = ParentNode.ChildNodes(i)
            If Not dataRow Is Nothing Then
                Select Case dataRow.Name.Replace(strVar, "")
                    Case "TaxUs115JBCurrAssYr"
                        txtTaxUs115JBCurrAssYr.Text = Val(dataRow.InnerText)
                    Case "TaxOthProvCurrAssYr"
                        txtTaxOthProvCurrAssYr.Text = Val(dataRow.InnerText)
                    Case "AmtOfTaxWithCred"
                        txtAmtOfTaxWithCred.Text = Val(dataRow.InnerText)
                    Case "UtilMATCredAvl"
                        ' The years map in order to rows 0–10, so "2008-09" goes to row 0 and
                        ' "2012-13" to row 4. The entry must have a first child for this read to
                        ' work.
                        Select Case dataRow.ChildNodes(0).InnerText
                            Case "2008-09"
                                SNo = 0
                            Case "2009-10"
                                SNo = 1
                            Case "2010-11"
                                SNo = 2
                            Case "2011-12"
                                SNo = 3
                            Case "2012-13"
                                SNo = 4
                            Case "2013-14"
                                SNo = 5
                            Case "2014-15"
                                SNo = 6
                            Case "2015-16"
                                SNo = 7
                            Case "2016-17"
                                SNo = 8
                            Case "2017-18"
                                SNo = 9
                            Case "2018-19"
                                SNo = 10
                        End Select
                        ' Children are taken by position, with children 1, 2 and 4 going to
                        ' columns 2, 3 and 5; child 3 is not copied. These values are stored as
                        ' raw text without Val, and each entry needs at least five children.
                        sprMATC_Sheet1.Cells(SNo, 2).Value = dataRow.ChildNodes(1).InnerText
                        sprMATC_Sheet1.Cells(SNo, 3).Value = dataRow.ChildNodes(2).InnerText
                        sprMATC_Sheet1.Cells(SNo, 5).Value = dataRow.ChildNodes(4).InnerText
                    Case "AmtTaxCredUs115JAA"
                        txtAmtTaxCredUs115JAA.Text = Val(dataRow.InnerText)
                    Case "AmtMATLiabAllAssYrAvailSubseqYr"
                        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(dataRow.InnerText)
                End Select
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fills the two Yes/No combo boxes and column 4 of sprMAT_Sheet1 from ScheduleMAT. The
    ''' Additions and Deducts groups are read by child position rather than by name, so the order of
    ''' their children decides which row each amount reaches.
    ''' </summary>
    Private Sub ImportScheduleMAT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleMAT", nsmgr)
        If ParentNode Is Nothing Then
            Exit Sub
        End If
        Dim dataRow As XmlNode
        For i = 0 To ParentNode.ChildNodes.Count - 1
            dataRow = ParentNode.ChildNodes(i)
            If Not dataRow Is Nothing Then

                Select Case dataRow.Name.Replace(strVar, "")
                    Case "PLAcntPrepSchedVICompAct"
                        ' Only the exact text "1" gives "Yes"; empty or any other text gives "No".
                        If dataRow.InnerText = "1" Then
                            cboPLAcntPrepSchedVICompAct.Text = "Yes"

                        Else
                            cboPLAcntPrepSchedVICompAct.Text = "No"

                        End If
                    Case "PLAcntPrepAsperAGM"
                        If dataRow.InnerText = "1" Then
                            cboPLAcntPrepAsperAGM.Text = "Yes"

                        Else
                            cboPLAcntPrepAsperAGM.Text = "No"

                        End If
                    Case "ProfAfterTaxPLAcnt"
                        ' Only the first child of ProfAfterTaxPLAcnt is read, and it goes to row
                        ' 0.
                        sprMAT_Sheet1.Cells(0, 4).Value = Val(dataRow.ChildNodes(0).InnerText)
                    Case "Additions"
                        ' Additions child n goes to row n + 2, so child 0 reaches row 2 and child
                        ' 13 reaches row 15. Child 3 is never read, which leaves row 5 unchanged,
                        ' and at least 14 children must be present.
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(dataRow.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(dataRow.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(dataRow.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(dataRow.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(dataRow.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(dataRow.ChildNodes(6).InnerText)
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(dataRow.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(dataRow.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(11, 4).Value = Val(dataRow.ChildNodes(9).InnerText)
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(dataRow.ChildNodes(10).InnerText)
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(dataRow.ChildNodes(11).InnerText)
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(dataRow.ChildNodes(12).InnerText)
                        sprMAT_Sheet1.Cells(15, 4).Value = Val(dataRow.ChildNodes(13).InnerText)
                    Case "Deducts"
                        ' Deducts child n goes to row n + 17, filling rows 17–28 from 12 children,
                        ' all of which must be present.
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(dataRow.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(dataRow.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(dataRow.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(dataRow.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(dataRow.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(dataRow.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(dataRow.ChildNodes(6).InnerText)
                        sprMAT_Sheet1.Cells(24, 4).Value = Val(dataRow.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(dataRow.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(dataRow.ChildNodes(9).InnerText)
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(dataRow.ChildNodes(10).InnerText)
                        sprMAT_Sheet1.Cells(28, 4).Value = Val(dataRow.ChildNodes(11).InnerText)
                    Case "BookProfUs115JB"
                        ' Book profit and tax payable take the element's whole text and go to rows
                        ' 29 and 30, just below the deductions.
                        sprMAT_Sheet1.Cells(29, 4).Value = Val(dataRow.InnerText)

                    Case "TaxPayableUs115JB"
                        sprMAT_Sheet1.Cells(30, 4).Value = Val(dataRow.InnerText)

                End Select
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fills column 3 of sprSCHAMT_Sheet1 from ITRScheduleAMT. Text is copied exactly as it
    ''' appears, without Val, so empty or non-numeric text shows as it is in the document.
    ''' </summary>
    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ITRScheduleAMT", nsmgr)
        If ParentNode Is Nothing Then
            Exit Sub
        End If
        If ParentNode.HasChildNodes Then
            Dim dataRow As XmlNode
            For i = 0 To ParentNode.ChildNodes.Count - 1
                dataRow = ParentNode.ChildNodes(i)
                If Not dataRow Is Nothing Then

                    Select Case dataRow.Name.Replace(strVar, "")
                        Case "TotalIncItem11"
                            sprSCHAMT_Sheet1.Cells(0, 3).Text = dataRow.InnerText
                        Case "AdjustmentSec115JC"
                            ' Adjustment items are matched by name, so their order does not
                            ' matter. They go to rows 2–5, and row 1 is left unchanged.
                            If dataRow.HasChildNodes Then
                                For k = 0 To dataRow.ChildNodes.Count - 1
                                    If Not (dataRow.ChildNodes(k)) Is Nothing Then
                                        Select Case dataRow.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "DeductClaimSec6A"
                                                sprSCHAMT_Sheet1.Cells(2, 3).Text = dataRow.ChildNodes(k).InnerText
                                            Case "DeductClaimSec10AA"
                                                sprSCHAMT_Sheet1.Cells(3, 3).Text = dataRow.ChildNodes(k).InnerText
                                            Case "DeductClaimSec35AD"
                                                sprSCHAMT_Sheet1.Cells(4, 3).Text = dataRow.ChildNodes(k).InnerText
                                            Case "Total"
                                                sprSCHAMT_Sheet1.Cells(5, 3).Text = dataRow.ChildNodes(k).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "AdjustedUnderSec115JC"
                            ' The adjusted total and the tax payable go to rows 6 and 7, after the
                            ' adjustment rows.
                            sprSCHAMT_Sheet1.Cells(6, 3).Text = dataRow.InnerText
                        Case "TaxPayableUnderSec115JC"
                            sprSCHAMT_Sheet1.Cells(7, 3).Text = dataRow.InnerText

                    End Select
                End If
            Next

        End If

    End Sub

End Class
