' Resets the ITR2 form and fills it from a return saved as XML. ClearForm empties the grids and
' inputs on every tab page. It then puts back the button cells, single starting rows and year
' fields that the form keeps. ImportFromXML loads the file, binds the namespace prefix and calls
' one importer per schedule in a fixed order; each importer finds its own root node by XPath and
' writes into the grids. The capital gains totals are copied only once the capital gains schedule
' has been read. ImportItrScheduleFsiAy2014 turns each foreign-income entry into one grid row per
' income head.
Imports System.Xml

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to a blank state. Most grids are cleared with ClearRange over their
    ''' non-empty extent, so the size of each clear follows what was last filled; the trailing True
    ''' limits the clear to cell data, leaving cell types and formatting in place. Order matters
    ''' near the end: the tab sweep runs first, then button cells, row counts and year fields are
    ''' restored.
    ''' </summary>
    Private Sub ClearForm()
        Dim TabPg As TabPage
        Dim Cnt As Object
        Dim intColFrom As Integer
        Dim rowCt As Integer
        Dim colCt As Integer
        Dim LTCGType As Integer

        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        ' Only columns 1 through 5 are cleared here, so column 0 and anything right of column 5
        ' keep their contents.
        sprSetOffCY17_Sheet1.ClearRange(0, 1, sprSetOffCY17_Sheet1.NonEmptyRowCount, 5, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)

        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprPTI_Sheet1.ClearRange(0, 0, sprPTI_Sheet1.NonEmptyRowCount, sprPTI_Sheet1.NonEmptyColumnCount, True)

        sprImmovableAsset_Sheet1.ClearRange(0, 0, sprImmovableAsset_Sheet1.NonEmptyRowCount, sprImmovableAsset_Sheet1.NonEmptyColumnCount, True)
        ' Setting RowCount to 0 and then 1 discards every row, including any added during entry,
        ' and leaves one empty row to type into.
        sprOtherAllowanceDetails_Sheet1.RowCount = 0
        sprOtherAllowanceDetails_Sheet1.RowCount = 1
        sprOtherExemptDetails_Sheet1.RowCount = 0
        sprOtherExemptDetails_Sheet1.RowCount = 1

        ' Sweeps each tab page for spread controls placed directly on it; spreads nested inside
        ' another container on the page are not visited by TabPg.Controls.
        For Each TabPg In TabControl1.TabPages
            For Each Cnt In TabPg.Controls
                If TypeOf Cnt Is FarPoint.Win.Spread.FpSpread Then

                    ' intColFrom is used as the first row and LTCGType as the first column to
                    ' clear; both reset to 0 per control, so an unlisted spread is swept from its
                    ' top-left cell.
                    intColFrom = 0
                    LTCGType = 0
                    Dim SprdNm = DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).Name
                    Select Case SprdNm
                        ' For the listed spreads the sweep starts at column 1, 2, 4 or 5 instead,
                        ' so their leading columns keep their contents.
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            LTCGType = 1
                        Case "sprCGSetOffLOsses"
                            LTCGType = 2
                        Case "sprSTCG", "sprLTCG"
                            LTCGType = 4
                        Case "sprSchAL"
                            LTCGType = 5
                        Case "sprSchAL17"
                            LTCGType = 1
                        ' For sprITR2Sch5A two cells in column 2 are blanked directly and the
                        ' sweep then begins at row 3, column 2; for example cell (2,2) is touched
                        ' by neither step.
                        Case "sprITR2Sch5A"
                            DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(0, 2).Text = ""
                            DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(1, 2).Text = ""
                            intColFrom = 3
                            LTCGType = 2
                    End Select


                    ' Bounds come from NonEmptyRowCount and NonEmptyColumnCount, so an empty sheet
                    ' makes both loops run zero times, and a start row past the last used row
                    ' skips the sheet.
                    For rowCt = intColFrom To DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyRowCount - 1
                        For colCt = LTCGType To DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are unticked and any cell without a formula is
                            ' blanked; formula cells keep their formula. A checkbox cell without a
                            ' formula gets both steps.
                            If TypeOf DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(rowCt, colCt).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(rowCt, colCt).Value = False
                            If DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(rowCt, colCt).Formula = "" Then DirectCast(Cnt, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(rowCt, colCt).Text = ""
                        Next
                    Next
                End If
            Next
            ' Runs once per page, after every spread on that page has been swept.
            ClearControlText(TabPg)
        Next

        ' These sheets are cleared after the sweep whether or not it reached them, so they always
        ' end up blank.
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)

        ' One ButtonCellType instance labelled Details is shared by all four button cells below.
        ' Each of those cells gets the button type back and a value of 0: rows 57 and 60 of
        ' sprSTCG and rows 75 and 78 of sprLTCG, all in column 4.
        Dim BtnCell1 As New FarPoint.Win.Spread.CellType.ButtonCellType
        BtnCell1.Text = "Details"
        sprSTCG_Sheet1.Cells(57, 4).CellType = BtnCell1
        sprSTCG_Sheet1.Cells(57, 4).Value = 0
        sprSTCG_Sheet1.Cells(60, 4).CellType = BtnCell1
        sprSTCG_Sheet1.Cells(60, 4).Value = 0
        ' Each LTCG panel is hidden next to the clear of its matching sprDeduct grid.
        pnlLTCG1.Visible = False
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG2.Visible = False
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG4.Visible = False
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG51.Visible = False
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprLTCG_Sheet1.Cells(75, 4).CellType = BtnCell1
        sprLTCG_Sheet1.Cells(75, 4).Value = 0
        sprLTCG_Sheet1.Cells(78, 4).CellType = BtnCell1
        sprLTCG_Sheet1.Cells(78, 4).Value = 0

        sprCGDeduction115F_Sheet1.ClearRange(0, 0, sprCGDeduction115F_Sheet1.NonEmptyRowCount, sprCGDeduction115F_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54_Sheet1.ClearRange(0, 0, sprCGDeduction54_Sheet1.NonEmptyRowCount, sprCGDeduction54_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54B_Sheet1.ClearRange(0, 0, sprCGDeduction54B_Sheet1.NonEmptyRowCount, sprCGDeduction54B_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54EC_Sheet1.ClearRange(0, 0, sprCGDeduction54EC_Sheet1.NonEmptyRowCount, sprCGDeduction54EC_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54EE_Sheet1.ClearRange(0, 0, sprCGDeduction54EE_Sheet1.NonEmptyRowCount, sprCGDeduction54EE_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54F_Sheet1.ClearRange(0, 0, sprCGDeduction54F_Sheet1.NonEmptyRowCount, sprCGDeduction54F_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduction54GB_Sheet1.ClearRange(0, 0, sprCGDeduction54GB_Sheet1.NonEmptyRowCount, sprCGDeduction54GB_Sheet1.NonEmptyColumnCount, True)

        sprOtherExemptDetails_Sheet1.ClearRange(0, 0, sprOtherExemptDetails_Sheet1.NonEmptyRowCount, sprOtherExemptDetails_Sheet1.NonEmptyColumnCount, True)
        sprOtherAllowanceDetails_Sheet1.ClearRange(0, 0, sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount, sprOtherAllowanceDetails_Sheet1.NonEmptyColumnCount, True)
        ' The deduction grids are cut to zero rows and regrown to one, so extra rows from a
        ' previous return are gone and each starts with a single blank row.
        sprCGDeduction54_Sheet1.RowCount = 0
        sprCGDeduction54B_Sheet1.RowCount = 0
        sprCGDeduction54EC_Sheet1.RowCount = 0
        sprCGDeduction54EE_Sheet1.RowCount = 0
        sprCGDeduction54F_Sheet1.RowCount = 0
        sprCGDeduction115F_Sheet1.RowCount = 0

        sprCGDeduction54_Sheet1.RowCount = 1
        sprCGDeduction54B_Sheet1.RowCount = 1
        sprCGDeduction54EC_Sheet1.RowCount = 1
        sprCGDeduction54EE_Sheet1.RowCount = 1
        sprCGDeduction54F_Sheet1.RowCount = 1
        sprCGDeduction115F_Sheet1.RowCount = 1

        ' The year text is strAY with surrounding spaces removed. strAssessmentYear takes its
        ' first four characters, because Mid is 1-based, and a shorter text yields all of it.
        txtAY.Text = strAY.Trim
        ' The civil code box is reset to its second entry, index 1, not the first.
        cboCivilCode.SelectedIndex = 1
        strAssessmentYear = Mid(txtAY.Text, 1, 4)

        ' A return type already chosen is kept; the first entry is selected only when the box is
        ' empty.
        If cboReturnType.Text = "" Then
            cboReturnType.SelectedIndex = 0
        End If
    End Sub

#Region "XML Import"
    ''' <summary>
    ''' Loads an ITR XML file and fills the form schedule by schedule. On Error Resume Next covers
    ''' the whole procedure: a failing statement here is skipped. An error raised inside a called
    ''' importer that has no handler of its own, such as ImportItrScheduleFsiAy2014, abandons that
    ''' importer, and execution continues with the next call. If Load fails, the later calls run
    ''' against an empty document.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        On Error Resume Next
        Dim XmlDoc = New XmlDocument()
        ' With no resolver, DTDs and external entities referenced from the file are not fetched
        ' during Load.
        XmlDoc.XmlResolver = Nothing
        XmlDoc.Load(FileName)
        ' XMLVar serves both as the XPath prefix and as the text the importers strip from element
        ' names before matching them.
        Dim XMLVar = "ITRForm:"

        Dim nsmgr = New XmlNamespaceManager(XmlDoc.NameTable)
        ' The prefix is bound to the namespace URI that the return's elements must carry for the
        ' XPath lookups to find them.
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")

        ImportPartA_GEN1(XmlDoc, XMLVar, "PartA_GEN1", nsmgr)
        ImportPartB_TIAndPartB_TTI(XmlDoc, XMLVar, nsmgr)
        ImportSchedule_Var_TRP_S_HP(XmlDoc, XMLVar, nsmgr)
        ImportScheduleCGFor23(XmlDoc, XMLVar, "ScheduleCGFor23", nsmgr)


        ' The totals are read only after ImportScheduleCGFor23 has filled sprSTCG and sprLTCG. Val
        ' reads the leading number, so for example text 12abc gives 12 and blank text gives 0.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(61, 4).Value)
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(79, 4).Value)

        ImportScheduleOS(XmlDoc, XMLVar, "ScheduleOS", nsmgr)
        ImportScheduleVIA(XmlDoc, XMLVar, "ScheduleVIA", nsmgr)
        ImportScheduleCYLA(XmlDoc, XMLVar, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(XmlDoc, XMLVar, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(XmlDoc, XMLVar, "ScheduleCFL", nsmgr)
        ImportSchedule80G(XmlDoc, XMLVar, "Schedule80G", nsmgr)
        ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(XmlDoc, XMLVar, nsmgr)
        ImportScheduleFA(XmlDoc, XMLVar, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(XmlDoc, XMLVar, "Schedule5A2014", nsmgr)
        ImportItrScheduleFsiAy2014(XmlDoc, XMLVar, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleAL(XmlDoc, XMLVar, "ScheduleAL", nsmgr)

        ' The change handlers are called directly with a made-up event for cell (0,0) of each
        ' sheet, so whatever they compute on an edit runs once over the imported rows; the sender
        ' is a bare Object.
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills sprITR2SchdFSI from the foreign-source-income node. Each ScheduleFsiAy2014 child
    ''' describes one country. CountryName, CountryCode and TaxIdentificationNo are remembered as
    ''' they appear. Each of the five income elements then writes one row holding those three
    ''' values, a label in column 3 and its own first five child values in columns 4 to 8. sno
    ''' counts rows across all countries, so rows follow each other from row 0.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' The // axis finds the first matching element anywhere in the document.
        Dim rootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim node1 As XmlNode

        Dim countryname As String
        Dim countrycode As String
        Dim taxid As String
        Dim sno As Integer = 0
        ' Without the root node the sheet is left exactly as it was.
        If rootNode Is Nothing Then
            Exit Sub
        End If
        If rootNode.HasChildNodes Then
            ' Children are walked by index in document order, which becomes the row order on the
            ' sheet.
            For i = 0 To rootNode.ChildNodes.Count - 1
                node1 = rootNode.ChildNodes(i)
                If node1 IsNot Nothing Then
                    ' Names are compared after removing the ITRForm: prefix, so the local name
                    ' decides the case; other children are ignored.
                    Select Case node1.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If node1.HasChildNodes Then
                                If sno >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 5
                                For j = 0 To node1.ChildNodes.Count - 1
                                    Dim node2 As XmlNode = node1.ChildNodes(j) 'ScheduleFsiAy2014\*
                                    If node2 IsNot Nothing Then
                                        Select Case node2.Name.Replace(strVar, "")
                                            ' The country fields keep their values across elements
                                            ' and across entries, so each income row uses whatever
                                            ' was read last; they must come before the income
                                            ' elements of their entry.
                                            Case "CountryName"
                                                countryname = node2.InnerText
                                            Case "CountryCode"
                                                countrycode = node2.InnerText
                                            Case "TaxIdentificationNo"
                                                taxid = node2.InnerText

                                            ' Growth keeps a spare row below the one being
                                            ' written: with RowCount 3 and sno 2, the test 2 >= 2
                                            ' holds and RowCount becomes 4 before row 2 is filled.
                                            Case "IncFromSal"
                                                If sno >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 0).Text = countryname
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 1).Text = countrycode
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 2).Text = taxid
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 3).Text = "Salary"

                                                ' Columns 4 to 8 take the first five children by
                                                ' position, not by name, so their order in the file
                                                ' decides the columns. An element with fewer than
                                                ' five children fails on the missing index, which
                                                ' ends this import; rows written before it stay.
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 4).Text = node2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 5).Text = node2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 6).Text = node2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 7).Text = node2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 8).Text = node2.ChildNodes(4).InnerText

                                                ' sno advances only after a row is written, so an
                                                ' entry without income elements adds no rows.
                                                sno += 1
                                            ' The remaining income heads repeat the salary row
                                            ' layout and differ only in the label written to
                                            ' column 3.
                                            Case "IncFromHP"
                                                If sno >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 0).Text = countryname
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 1).Text = countrycode
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 2).Text = taxid
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 3).Text = "House Property"

                                                sprITR2SchdFSI_Sheet1.Cells(sno, 4).Text = node2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 5).Text = node2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 6).Text = node2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 7).Text = node2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 8).Text = node2.ChildNodes(4).InnerText

                                                sno += 1

                                            Case "IncFromBusiness"
                                                If sno >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 0).Text = countryname
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 1).Text = countrycode
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 2).Text = taxid
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 3).Text = "Business or Profession"

                                                sprITR2SchdFSI_Sheet1.Cells(sno, 4).Text = node2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 5).Text = node2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 6).Text = node2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 7).Text = node2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 8).Text = node2.ChildNodes(4).InnerText

                                                sno += 1

                                            Case "IncCapGain"
                                                If sno >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 0).Text = countryname
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 1).Text = countrycode
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 2).Text = taxid
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 3).Text = "Capital Gain"

                                                sprITR2SchdFSI_Sheet1.Cells(sno, 4).Text = node2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 5).Text = node2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 6).Text = node2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 7).Text = node2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 8).Text = node2.ChildNodes(4).InnerText

                                                sno += 1

                                            Case "IncOthSrc"
                                                If sno >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 0).Text = countryname
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 1).Text = countrycode
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 2).Text = taxid
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 3).Text = "Other Sources"

                                                sprITR2SchdFSI_Sheet1.Cells(sno, 4).Text = node2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 5).Text = node2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 6).Text = node2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 7).Text = node2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(sno, 8).Text = node2.ChildNodes(4).InnerText

                                                sno += 1

                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If

    End Sub


#End Region

End Class
