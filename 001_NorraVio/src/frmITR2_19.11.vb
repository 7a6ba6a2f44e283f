' Resets and loads the ITR-2 return form, where nearly all data lives in FarPoint spread sheets
' spread over the tab pages of TabControl1. ClearForm empties every sheet, keeping each known
' sheet's header rows, header columns and formula cells. It then restores the "Details" button
' cells and re-seeds the assessment year and default combo choices. ImportFromXML loads a saved
' return file and hands the same XmlDocument and namespace manager to one import routine per
' schedule, in a fixed order. Each routine finds its schedule element by XPath, walks the children
' by local name, and writes sheet cells or text boxes. Once all data is in place, the spread
' change handlers run once by direct calls rather than firing per cell.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Sub ClearForm()
        ' Setting RowCount to zero drops every row with its contents, and setting it back to one
        ' leaves a single blank row. The same pair is used for each detail sheet below.
        sprsal171_Sheet1.RowCount = 0
        sprsal171_Sheet1.RowCount = 1
        sprSal172_Sheet1.RowCount = 0
        sprSal172_Sheet1.RowCount = 1
        sprSal173_Sheet1.RowCount = 0
        sprSal173_Sheet1.RowCount = 1
        sprSTCGBuyer_Sheet1.RowCount = 0
        sprSTCGBuyer_Sheet1.RowCount = 1

        sprLTCGBuyer_Sheet1.RowCount = 0
        sprLTCGBuyer_Sheet1.RowCount = 1

        sprSTCG1_Sheet1.RowCount = 0
        sprSTCG1_Sheet1.RowCount = 1

        sprSTCG2_Sheet1.RowCount = 0
        sprSTCG2_Sheet1.RowCount = 1

        ' The change handler is called directly, with Nothing for both sender and event arguments,
        ' after its sheet has been cut back to one empty row.
        sprSTCG2_Change(Nothing, Nothing)

        sprLTCGDeduct1_Sheet1.RowCount = 0
        sprLTCGDeduct1_Sheet1.RowCount = 1

        cboNonResJuri.Text = ""
        txtNonResTIN.Text = ""
        txtNonResPeriod.Text = ""
        txtNonResTIN2.Text = ""

        ' Only spreads placed directly on a tab page are matched here, because the loop does not
        ' descend into panels or group boxes inside the page.
        For Each tb As TabPage In TabControl1.TabPages
            For Each ctl In tb.Controls

                If TypeOf ctl Is FarPoint.Win.Spread.FpSpread Then
                    Dim sprWS As FarPoint.Win.Spread.FpSpread
                    sprWS = ctl
                    ' intRowHead and intColHead count the leading rows and columns that are kept
                    ' as layout. Clearing starts at cell (intRowHead, intColHead), so for
                    ' sprSTCGLand rows 0–1 and columns 0–3 are left as they are and blanking
                    ' starts at (2,4).
                    Dim intColHead, intRowHead As Int16
                    intColHead = 0
                    intRowHead = 0
                    ' Sheet names are matched exactly, so a renamed spread falls through to the
                    ' default branch below and loses all its rows.
                    Select Case CType(ctl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            intColHead = 1
                        Case "sprCGSetOffLOsses"
                            intColHead = 2
                        Case "sprSTCG", "sprLTCG"
                            intColHead = 4
                        Case "sprSchAL"
                            intColHead = 5
                        Case "sprSchAL17"
                            intColHead = 1
                        Case "sprSTCGLand", "sprLTCGLand"
                            intRowHead = 2
                            intColHead = 4
                        Case "sprSetOffCY", "sprOSAccruDtls"
                            intColHead = 1
                        Case "sprITR2Sch5A"
                            ' The two cells at column 2 are blanked outright, because the general
                            ' loop below starts at column 2 only from row 3 and would never reach
                            ' them.
                            sprWS.ActiveSheet.Cells(0, 2).Text = ""
                            sprWS.ActiveSheet.Cells(1, 2).Text = ""
                            intRowHead = 3
                            intColHead = 2
                        Case "sprSchAMTC"
                            intRowHead = 7
                            intColHead = 1
                    End Select
                    ' A spread not named in the Select keeps both offsets at zero and is treated
                    ' as a plain entry grid. All its rows are dropped and two blank rows are
                    ' recreated.
                    If intRowHead = 0 And intColHead = 0 Then
                        sprWS.ActiveSheet.RowCount = 0
                        sprWS.ActiveSheet.RowCount = 2
                    Else
                        ' The bounds come from NonEmptyRowCount and NonEmptyColumnCount, so only
                        ' the area that holds data is visited. A sheet with nothing in it is not
                        ' touched.
                        For i = intRowHead To sprWS.ActiveSheet.NonEmptyRowCount - 1
                            For j = intColHead To sprWS.ActiveSheet.NonEmptyColumnCount - 1
                                ' Checkbox cells are reset to False instead of empty text, so they
                                ' stay a valid unchecked value.
                                If TypeOf sprWS.ActiveSheet.Cells(i, j).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                    sprWS.ActiveSheet.Cells(i, j).Value = False
                                End If
                                ' Only cells without a formula are blanked, so computed totals
                                ' keep their formulas and recompute from the cleared inputs.
                                If sprWS.ActiveSheet.Cells(i, j).Formula = "" Then
                                    sprWS.ActiveSheet.Cells(i, j).Text = ""
                                End If
                            Next
                        Next
                    End If
                End If
            Next
            ' Called once per tab page, after that page's spreads have been handled.
            ClearControlText(tb)
        Next
        ' A single ButtonCellType instance is shared by all four cells below. This must come after
        ' the clearing loop, because that loop blanks the text of sprSTCG and sprLTCG cells from
        ' column 4 on, which includes these cells.
        Dim txt As New FarPoint.Win.Spread.CellType.ButtonCellType
        txt.Text = "Details"
        sprSTCG_Sheet1.Cells(44, 4).CellType = txt
        sprSTCG_Sheet1.Cells(44, 4).Value = 0
        sprSTCG_Sheet1.Cells(51, 4).CellType = txt
        sprSTCG_Sheet1.Cells(51, 4).Value = 0

        sprLTCG_Sheet1.Cells(92, 4).CellType = txt
        sprLTCG_Sheet1.Cells(92, 4).Value = 0
        sprLTCG_Sheet1.Cells(98, 4).CellType = txt
        sprLTCG_Sheet1.Cells(98, 4).Value = 0

        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        ' strAssessmentYear takes the first four characters of the trimmed year text. For example,
        ' "ABCD-EF" gives "ABCD", and text shorter than four characters is returned whole.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' cboReturnType is given a default only after FillITRDetails has run, and only if the
        ' combo text is still empty at that point.
        FillITRDetails("")
        If cboReturnType.Text = "" Then
            cboReturnType.SelectedIndex = 0
        End If
    End Sub
    Private Sub ImportFromXML(ByVal FileName As String)
        ' With Resume Next, any statement that raises an error is skipped and the rest of the
        ' import goes on. That includes Load on a missing or malformed file, which leaves an empty
        ' document with no schedule nodes. An error raised inside one of the called Import
        ' routines ends that routine, and control moves on to the next call here.
        On Error Resume Next
        Dim xmlDoc As New System.Xml.XmlDocument
        xmlDoc.Load(FileName)
        ' The selection handler is detached while fields are filled and attached again at the end.
        ' Because errors resume, the AddHandler at the end is still reached.
        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        Dim strXMLVarName As String
        ' The same prefix string serves two purposes. It builds XPath queries such as
        ' //ITRForm:ScheduleFSI, and the import routines remove it from element names before
        ' matching them. A file written with a different prefix therefore leaves names unmatched.
        strXMLVarName = "ITRForm:"
        Dim nsmgr As New System.Xml.XmlNamespaceManager(xmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        ' The schedules are imported one after another against the same document and namespace
        ' manager.
        ImportPartA_GEN1(xmlDoc, strXMLVarName, "PartA_GEN1", nsmgr)
        ImportPartB_TI_TTI(xmlDoc, strXMLVarName, nsmgr)
        ImportSchedule_Var_TRP_S_HP(xmlDoc, strXMLVarName, nsmgr)
        ImportScheduleCGFor23(xmlDoc, strXMLVarName, "ScheduleCGFor23", nsmgr)
        ImportSchedule112A_115AD(xmlDoc, strXMLVarName, "Schedule112A", nsmgr)
        ImportScheduleOS(xmlDoc, strXMLVarName, "ScheduleOS", nsmgr)
        ImportScheduleVIA(xmlDoc, strXMLVarName, "ScheduleVIA", nsmgr)
        ImportScheduleCYLA(xmlDoc, strXMLVarName, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(xmlDoc, strXMLVarName, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(xmlDoc, strXMLVarName, "ScheduleCFL", nsmgr)
        ImportSchedule80G(xmlDoc, strXMLVarName, "Schedule80G", nsmgr)
        ImportScheduleAMT(xmlDoc, strXMLVarName, "ScheduleAMT", nsmgr)
        ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(xmlDoc, strXMLVarName, nsmgr)
        ImportScheduleFA(xmlDoc, strXMLVarName, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(xmlDoc, strXMLVarName, "Schedule5A2014", nsmgr)
        ImportScheduleFSI(xmlDoc, strXMLVarName, "ScheduleFSI", nsmgr)
        ImportScheduleAL(xmlDoc, strXMLVarName, "ScheduleAL", nsmgr)
        ' Each tax sheet's change handler is called directly with a synthetic ChangeEventArgs for
        ' cell (0,0) in a fresh SpreadView. This way it runs once against the fully imported data.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Imports foreign-source income. Each ScheduleFSIDtls block adds one sheet row for each income
    ''' head it contains. The row counter k runs across all blocks, so rows from later blocks follow
    ''' on after earlier ones.
    ''' </summary>
    Private Sub ImportScheduleFSI(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim xmlNodLst As System.Xml.XmlNode
        ' The leading // finds the first matching element at any depth. If no schedule element
        ' exists, the routine exits before touching any sheet.
        xmlNodLst = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim xmlSubNodLst As System.Xml.XmlNode
        Dim k As Integer = 0
        ' The country name, code and TIN are remembered as they are read and copied into every
        ' income row that follows. They are not reset between blocks, so a block that lacks one of
        ' them repeats the value from the previous block.
        Dim strCon As String, strISO2 As String, strTIN As String
        If xmlNodLst Is Nothing Then Exit Sub

        If xmlNodLst.HasChildNodes = True Then
            For intNode = 0 To xmlNodLst.ChildNodes.Count - 1
                xmlSubNodLst = xmlNodLst.ChildNodes(intNode)
                If Not xmlSubNodLst Is Nothing Then
                    Dim NodeName As String
                    NodeName = xmlSubNodLst.Name
                    ' Removing the prefix turns a name such as ITRForm:ScheduleFSIDtls into the
                    ' bare name used by the Case labels.
                    NodeName = NodeName.Replace(strVar, "")
                    Select Case NodeName
                        Case "ScheduleFSIDtls"
                            If xmlSubNodLst.HasChildNodes = True Then
                                If k >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 5
                                End If
                                ' The country fields have to come before the income elements
                                ' inside a block. An income row only sees the values read so far.
                                For intSubNode = 0 To xmlSubNodLst.ChildNodes.Count - 1
                                    Dim xmlSubSubNodLst As System.Xml.XmlNode
                                    xmlSubSubNodLst = xmlSubNodLst.ChildNodes(intSubNode)
                                    If Not xmlSubSubNodLst Is Nothing Then
                                        Dim SubNodeName As String
                                        SubNodeName = xmlSubSubNodLst.Name
                                        SubNodeName = SubNodeName.Replace(strVar, "")
                                        Select Case SubNodeName
                                            Case "CountryName"
                                                strCon = xmlSubSubNodLst.InnerText
                                            Case "CountryCode"
                                                strISO2 = xmlSubSubNodLst.InnerText
                                            Case "TaxIdentificationNo"
                                                strTIN = xmlSubSubNodLst.InnerText
                                            Case "IncFromSal"
                                                ' A row is added whenever k reaches the last
                                                ' existing row, so an empty row always follows the
                                                ' written ones. Starting from one row: k=0 makes it
                                                ' two rows and writes row 0, then k=1 makes it three
                                                ' rows and writes row 1.
                                                If k >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCon
                                                sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = strISO2
                                                sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = strTIN
                                                sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Salary"
                                                ' Columns 4 to 8 are taken by position from the
                                                ' first five children of the income element,
                                                ' whatever their names. An element with fewer than
                                                ' five children raises an error that ends this
                                                ' routine.
                                                sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = xmlSubSubNodLst.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = xmlSubSubNodLst.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = xmlSubSubNodLst.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = xmlSubSubNodLst.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = xmlSubSubNodLst.ChildNodes(4).InnerText
                                                k += 1

                                            Case "IncFromHP"
                                                If k >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCon
                                                sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = strISO2
                                                sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = strTIN
                                                ' This is the same row layout as the salary case,
                                                ' with only the head label in column 3 changed. The
                                                ' three cases below follow the same pattern.
                                                sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "House Property"
                                                sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = xmlSubSubNodLst.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = xmlSubSubNodLst.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = xmlSubSubNodLst.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = xmlSubSubNodLst.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = xmlSubSubNodLst.ChildNodes(4).InnerText
                                                k += 1
                                            Case "IncFromBusiness"
                                                If k >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCon
                                                sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = strISO2
                                                sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = strTIN
                                                sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = xmlSubSubNodLst.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = xmlSubSubNodLst.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = xmlSubSubNodLst.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = xmlSubSubNodLst.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = xmlSubSubNodLst.ChildNodes(4).InnerText
                                                k += 1
                                            Case "IncCapGain"
                                                If k >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCon
                                                sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = strISO2
                                                sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = strTIN
                                                sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = xmlSubSubNodLst.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = xmlSubSubNodLst.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = xmlSubSubNodLst.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = xmlSubSubNodLst.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = xmlSubSubNodLst.ChildNodes(4).InnerText
                                                k += 1
                                            Case "IncOthSrc"
                                                If k >= sprITR2SchdFSI_Sheet1.RowCount - 1 Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCon
                                                sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = strISO2
                                                sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = strTIN
                                                sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = xmlSubSubNodLst.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = xmlSubSubNodLst.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = xmlSubSubNodLst.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = xmlSubSubNodLst.ChildNodes(3).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = xmlSubSubNodLst.ChildNodes(4).InnerText
                                                k += 1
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
    ''' Imports the tax relief schedule. Each ScheduleTR element fills one row of sprITR2SchdTR with
    ''' columns chosen by child name. The total and flag elements go straight to their text boxes
    ''' and combo.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim xmlNodLst As System.Xml.XmlNode
        xmlNodLst = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim xmlSubNodLst As System.Xml.XmlNode
        If xmlNodLst Is Nothing Then Exit Sub
        If xmlNodLst.HasChildNodes = True Then
            Dim i As Integer = 0
            For intNode = 0 To xmlNodLst.ChildNodes.Count - 1
                xmlSubNodLst = xmlNodLst.ChildNodes(intNode)
                If Not xmlSubNodLst Is Nothing Then
                    Dim NodeName As String
                    NodeName = xmlSubNodLst.Name
                    NodeName = NodeName.Replace(strVar, "")
                    Select Case NodeName
                        Case "ScheduleTR"
                            If xmlSubNodLst.HasChildNodes = True Then
                                ' A row is added only when i has reached RowCount. Starting from
                                ' one row, the first ScheduleTR uses row 0, and the second raises
                                ' the count to two before using row 1.
                                If i >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For intSubNode = 0 To xmlSubNodLst.ChildNodes.Count - 1
                                    Dim xmlSubSubNodLst As System.Xml.XmlNode
                                    xmlSubSubNodLst = xmlSubNodLst.ChildNodes(intSubNode)
                                    If Not xmlSubSubNodLst Is Nothing Then
                                        Dim SubNodeName As String
                                        SubNodeName = xmlSubSubNodLst.Name
                                        SubNodeName = SubNodeName.Replace(strVar, "")
                                        ' Columns are chosen by element name, not position, so the
                                        ' child order inside ScheduleTR does not matter. Unknown
                                        ' names are ignored.
                                        Select Case SubNodeName
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(i, 0).Text = xmlSubSubNodLst.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(i, 1).Text = xmlSubSubNodLst.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(i, 2).Text = xmlSubSubNodLst.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i, 3).Text = xmlSubSubNodLst.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i, 4).Text = xmlSubSubNodLst.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(i, 5).Text = xmlSubSubNodLst.InnerText
                                        End Select
                                    End If
                                Next
                                ' i advances once per ScheduleTR element that has children. An
                                ' empty element takes no row.
                                i += 1
                            End If
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = xmlSubNodLst.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = xmlSubNodLst.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = xmlSubNodLst.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag is assigned as text, so it selects a matching item only if
                            ' the file's value equals one of the combo entries.
                            cboTR.Text = xmlSubNodLst.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = xmlSubNodLst.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = xmlSubNodLst.InnerText
                    End Select
                End If
            Next
        End If
        ' The sheet's change handler runs once after all rows and totals are written. It does not
        ' run when the schedule element is missing, because the routine exits earlier.
        sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub

End Class
