' Resets the income tax return form and fills it again from an XML return file. ClearForm empties
' the fixed grids with data-only range clears. It then walks every grid placed directly on a tab
' page to blank input cells, keeping formula cells and leading caption columns, and finally
' restores the "Details" buttons, hides the detail panels and reloads the assessment year.
' ImportFromXML loads the file, binds the ITRForm prefix to the return namespace and passes the
' same document, prefix and namespace manager to one import routine per schedule in a fixed order.
' It then reads capital gains totals back from the grids and replays three grid change handlers.
' ImportItrScheduleFsiAy2014 turns each foreign-source income block into one grid row per income
' head.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the form to an empty return. Grids that hold only entered rows are cleared
    ''' outright, while grids that carry captions or formulas are blanked cell by cell further down.
    ''' A new grid therefore has to be put on one of the two paths.
    ''' </summary>
    Private Sub ClearForm()
        ' ClearRange takes start row, start column, row count and column count. Starting at (0,0)
        ' with the non-empty counts covers every used cell, and the final True limits the clear to
        ' data, so cell types and formatting stay.
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount, True)
        sprDetailsofInvfrmPartener_Sheet1.ClearRange(0, 0, sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount, sprDetailsofInvfrmPartener_Sheet1.NonEmptyColumnCount, True)
        ' Starts at column 1 and spans four columns, so column 0 of this set-off grid keeps its
        ' text; with a NonEmptyColumnCount of 6, columns 5 onward are also left alone. The next
        ' line does the same but spans five columns.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprSetOffCY17_Sheet1.ClearRange(0, 1, sprSetOffCY17_Sheet1.NonEmptyRowCount, 5, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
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
        ' One button cell type, built after the loop, is shared by all four "Details" cells on the
        ' capital gains grids.
        Dim sprTab As FarPoint.Win.Spread.CellType.ButtonCellType
        'add veriables for loop
        Dim i As Integer
        Dim j As Integer
        ' iActivediv is the first column the loop blanks and iStart the first row; columns before
        ' iActivediv hold row captions that must survive the reset.
        Dim iActivediv As Integer
        Dim iStart As Integer
        ' Only grids placed directly on a tab page are visited. A grid inside a panel or other
        ' nested container is not in Onetab.Controls and is left to the explicit clears around
        ' this loop.
        For Each Onetab As System.Windows.Forms.TabPage In TabControl1.TabPages
            For Each Ctrl In Onetab.Controls
                If TypeOf Ctrl Is FarPoint.Win.Spread.FpSpread Then
                    Dim SprLoad As FarPoint.Win.Spread.FpSpread
                    SprLoad = Ctrl
                    ' iStart is reset for every grid but iActivediv is not. A grid whose name
                    ' matches no case below therefore starts at the column the previous matched
                    ' grid chose, or at 0 if none has matched yet.
                    iStart = 0
                    Dim str As String = CType(Ctrl, FarPoint.Win.Spread.FpSpread).Name

                    ' The grid name decides how many caption columns to skip. For sprSTCG the
                    ' value is 4, so columns 0 to 3 keep their text and only column 4 onward is
                    ' blanked.
                    Select Case str
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            iActivediv = 1
                            GoTo NextStep
                        Case "sprCGSetOffLOsses"
                            iActivediv = 2
                            GoTo NextStep
                        Case "sprSTCG", "sprLTCG"
                            iActivediv = 4
                            GoTo NextStep
                        Case "sprSchAL"
                            iActivediv = 5
                            GoTo NextStep
                        Case "sprSchAL17"
                            iActivediv = 1
                            GoTo NextStep
                        ' Column 2 of rows 0 and 1 is cleared by hand, then the loop starts at row
                        ' 3 and column 2, leaving row 2 and columns 0 and 1 as they were.
                        Case "sprITR2Sch5A"
                            SprLoad.ActiveSheet.Cells(0, 2).Text = ""
                            SprLoad.ActiveSheet.Cells(1, 2).Text = ""
                            iStart = 3
                            iActivediv = 2
                            GoTo NextStep
                    End Select

NextStep:
                    ' Covers only the used block of the active sheet; when a grid has no used
                    ' rows, NonEmptyRowCount is 0 and nothing runs.
                    For i = iStart To SprLoad.ActiveSheet.NonEmptyRowCount - 1
                        For j = iActivediv To SprLoad.ActiveSheet.NonEmptyColumnCount - 1
                            ' Check box cells are reset to unticked through their value rather
                            ' than their text.
                            If TypeOf SprLoad.ActiveSheet.Cells(i, j).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                SprLoad.ActiveSheet.Cells(i, j).Value = False
                            End If
                            ' Cells with a formula are skipped so their calculations stay in
                            ' place; only plain cells lose their text.
                            If SprLoad.ActiveSheet.Cells(i, j).Formula = "" Then
                                SprLoad.ActiveSheet.Cells(i, j).Text = ""
                            End If
                        Next
                    Next
                End If
            Next
            ' Runs once per tab page, after all of that page's directly placed grids have been
            ' blanked.
            TPITRMod1.ClearControlText(Onetab)
        Next

        ' These detail grids are cleared outright here, and several are cleared again below, next
        ' to the panel that is hidden.
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)

        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
        ' Re-creates the "Details" buttons in column 4 at rows 48 and 51 of the short-term grid
        ' and rows 67 and 70 of the long-term grid, each with a value of 0.
        sprTab = New FarPoint.Win.Spread.CellType.ButtonCellType
        sprTab.Text = "Details"
        sprSTCG_Sheet1.Cells(48, 4).CellType = sprTab
        sprSTCG_Sheet1.Cells(48, 4).Value = 0
        sprSTCG_Sheet1.Cells(51, 4).CellType = sprTab
        sprSTCG_Sheet1.Cells(51, 4).Value = 0
        ' Each long-term panel is hidden next to a clear of one deduction grid, so both return to
        ' their empty state together.
        pnlLTCG1.Visible = False
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG2.Visible = False
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG4.Visible = False
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG51.Visible = False
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG52.Visible = False
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)

        sprLTCG_Sheet1.Cells(67, 4).CellType = sprTab
        sprLTCG_Sheet1.Cells(67, 4).Value = 0
        sprLTCG_Sheet1.Cells(70, 4).CellType = sprTab
        sprLTCG_Sheet1.Cells(70, 4).Value = 0
        ' The assessment year text comes from TPITRMod1.strAY, and strAssessmentYear keeps its
        ' first four characters; a value of "2014-15" gives "2014".
        txtAY.Text = TPITRMod1.strAY.Trim
        ' Civil code defaults to index 1 on every reset. The form type is defaulted to index 0
        ' only when nothing is selected, so an earlier choice survives a reset.
        cboCivilCode.SelectedIndex = 1
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        If cboFormType.Text = "" Then
            cboFormType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from a saved XML return. Each schedule routine searches the whole document
    ''' for its own root element, so call order matters only where a later step reads what an
    ''' earlier one wrote. Nothing here clears the form first, so existing values change only where
    ''' an import writes.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        ' Under On Error Resume Next, an error in any statement resumes at the next statement
        ' here, including an error raised inside a called import routine that has no handler of
        ' its own. A failing schedule abandons the rest of that schedule and the import goes on
        ' with the next one. If Load fails, the document stays empty, every search finds nothing,
        ' and ImportItrScheduleFsiAy2014 returns without writing.
        On Error Resume Next
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Dim strVAr As String
        xmlDoc.Load(FileName)
        ' strVAr is both the XPath prefix, giving queries such as "//ITRForm:ScheduleOS", and the
        ' text stripped from element names when matching child tags.
        strVAr = "ITRForm:"
        ' The prefix is registered on a manager built from the document's own name table, which
        ' the prefixed XPath queries below rely on.
        Dim nsmgr As System.Xml.XmlNamespaceManager = New System.Xml.XmlNamespaceManager(xmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        ImportPartA_GEN1(xmlDoc, strVAr, "PartA_GEN1", nsmgr)
        ImportPartB_TIAndPartB_TTI(xmlDoc, strVAr, nsmgr)
        ImportSchedule_Var_TRP_S_HP(xmlDoc, strVAr, nsmgr)
        ImportScheduleIP(xmlDoc, strVAr, "ScheduleIF", nsmgr)
        ImportScheduleBPA(xmlDoc, strVAr, "ScheduleBPA", nsmgr)
        ' The capital gains totals are read right after this import, from column 4 of row 52 on
        ' the short-term grid and row 71 on the long-term grid. Val turns an empty or non-numeric
        ' cell into 0.
        ImportScheduleCGFor23(xmlDoc, strVAr, "ScheduleCGFor23", nsmgr)
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(52, 4).Value)
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(71, 4).Value)
        ImportScheduleOS(xmlDoc, strVAr, "ScheduleOS", nsmgr)
        ImportScheduleVIA(xmlDoc, strVAr, "ScheduleVIA", nsmgr)
        ImportScheduleCYLA(xmlDoc, strVAr, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(xmlDoc, strVAr, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(xmlDoc, strVAr, "ScheduleCFL", nsmgr)
        ImportSchedule80G(xmlDoc, strVAr, "Schedule80G", nsmgr)
        ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(xmlDoc, strVAr, nsmgr)
        ImportScheduleFA(xmlDoc, strVAr, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(xmlDoc, strVAr, "Schedule5A2014", nsmgr)
        ImportItrScheduleFsiAy2014(xmlDoc, strVAr, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleAL(xmlDoc, strVAr, "ScheduleAL", nsmgr)
        ' The three change handlers are called directly with a synthetic change event for cell
        ' (0,0) of each grid, so whatever they derive from those grids is redone after the bulk
        ' load.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads foreign-source income. Each ScheduleFsiAy2014 child gives a country name, country code
    ''' and tax identification number, then one row in sprITR2SchdFSI per income head element. That
    ''' row holds the head's label in column 3 and its first five child values in columns 4 to 8.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim FoundNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim FoundNode1 As Xml.XmlNode
        ' flgNew is the next free row of the FSI grid and carries across all country blocks, so
        ' rows from successive countries follow one another without gaps.
        Dim flgNew As Int32 = 0
        ' No matching element means the file has no such schedule, and the grid is left as it is.
        If FoundNode Is Nothing Then
            Exit Sub
        End If
        If FoundNode.HasChildNodes Then
            For ctr = 0 To FoundNode.ChildNodes.Count - 1
                FoundNode1 = FoundNode.ChildNodes.Item(ctr)
                If FoundNode1 IsNot Nothing Then
                    ' Name includes the prefix as written in the file, and only the literal
                    ' "ITRForm:" is stripped; a file using another prefix for the same namespace
                    ' would match no case.
                    Select Case (FoundNode1.Name.Replace(strVar, ""))
                        Case "ScheduleFsiAy2014"
                            ' Declared without initializers inside the loop, these keep their
                            ' values from the previous country block, so a block missing a country
                            ' field reuses the last one read. Country fields must also come before
                            ' the income heads, because each row is written as soon as its head is
                            ' met.
                            Dim CounrtyName As String
                            Dim CountryCode As String
                            Dim TIN As String
                            If FoundNode1.HasChildNodes Then
                                If flgNew >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 5
                                End If
                                For ctr1 = 0 To FoundNode1.ChildNodes.Count - 1
                                    Dim FoundNode2 As Xml.XmlNode
                                    FoundNode2 = FoundNode1.ChildNodes.Item(ctr1)
                                    If FoundNode2 IsNot Nothing Then
                                        Select Case (FoundNode2.Name.Replace(strVar, ""))
                                            Case "CountryName"
                                                CounrtyName = FoundNode2.InnerText
                                            Case "CountryCode"
                                                CountryCode = FoundNode2.InnerText

                                            Case "TaxIdentificationNo"
                                                TIN = FoundNode2.InnerText

                                            Case "IncFromSal"
                                                ' Grows the grid one row at a time while keeping a
                                                ' spare row below the row being written: with
                                                ' RowCount 5 and flgNew 4, RowCount becomes 6 and
                                                ' row 4 is filled.
                                                If flgNew >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If

                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 0).Text = CounrtyName
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 2).Text = TIN
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 3).Text = "Salary"
                                                ' Columns 4 to 8 take the head's children by
                                                ' position, not by name, so the child order in the
                                                ' file decides which column gets which amount. A
                                                ' head with fewer than five children makes this line
                                                ' fail, and the caller's On Error Resume Next then
                                                ' ends this whole schedule.
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 4).Text = FoundNode2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 5).Text = FoundNode2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 6).Text = FoundNode2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 7).Text = FoundNode2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 8).Text = FoundNode2.ChildNodes(4).InnerText
                                                ' The row index advances only after a head is
                                                ' written, so the country fields and unknown tags
                                                ' never take a row.
                                                flgNew += 1
                                            ' Same steps as the salary case with only the label in
                                            ' column 3 changing. A block with IncFromSal and
                                            ' IncOthSrc yields two rows labelled "Salary" and
                                            ' "Other Sources" with the same country and
                                            ' identification number.
                                            Case "IncFromHP"
                                                If flgNew >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 0).Text = CounrtyName
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 2).Text = TIN
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 3).Text = "House Property"
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 4).Text = FoundNode2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 5).Text = FoundNode2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 6).Text = FoundNode2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 7).Text = FoundNode2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 8).Text = FoundNode2.ChildNodes(4).InnerText
                                                flgNew += 1
                                            Case "IncFromBusiness"
                                                If flgNew >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 0).Text = CounrtyName
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 2).Text = TIN
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 4).Text = FoundNode2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 5).Text = FoundNode2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 6).Text = FoundNode2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 7).Text = FoundNode2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 8).Text = FoundNode2.ChildNodes(4).InnerText
                                                flgNew += 1
                                            Case "IncCapGain"
                                                If flgNew >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 0).Text = CounrtyName
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 2).Text = TIN
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 4).Text = FoundNode2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 5).Text = FoundNode2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 6).Text = FoundNode2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 7).Text = FoundNode2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 8).Text = FoundNode2.ChildNodes(4).InnerText
                                                flgNew += 1
                                            Case "IncOthSrc"
                                                If flgNew >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 0).Text = CounrtyName
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 2).Text = TIN

                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 4).Text = FoundNode2.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 5).Text = FoundNode2.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 6).Text = FoundNode2.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 7).Text = FoundNode2.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(flgNew, 8).Text = FoundNode2.ChildNodes(4).InnerText
                                                flgNew += 1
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
