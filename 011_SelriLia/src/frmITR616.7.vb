' Loads a saved income-tax return XML file back into the form's spreadsheets, text boxes and combo
' box. ImportFromXML parses the file, registers the "ITRForm" prefix for its namespace, clears the
' form, and then passes the same document, prefix and namespace manager to one import routine per
' part or schedule, in a fixed order. The two schedule routines here each find their element by
' XPath and walk its children. They match each child's name once the prefix is stripped, and write
' values into grid cells at a running row index. Grid change handlers are fired by hand before the
' Part B sections are read, and all runtime errors are suppressed, so a bad element costs only the
' statement that failed.
Imports System.Xml
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Import XML"
    ''' <summary>
    ''' Entry point for an import: FileName must name an XML file, and the form's current contents
    ''' are discarded by ClearForm before anything is read.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        ' If a statement raises an error, execution moves to the next statement. A file that is
        ' missing or malformed therefore leaves the form cleared or partly filled, and no message
        ' is shown.
        On Error Resume Next
        Dim xmlDoc As XmlDocument = New XmlDocument()
        ' With no resolver, XmlDocument does not fetch external resources such as DTDs or entities
        ' referenced by the file while it loads.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(FileName)
        ' This prefix does two jobs: it builds XPath queries such as "//ITRForm:ScheduleTR1", and
        ' it is removed from XmlNode.Name before names are compared. XPath matches on the
        ' namespace URI, but the name comparisons only succeed when the file itself writes its
        ' elements with the literal prefix "ITRForm:".
        Dim strVar As String = "ITRForm:"
        Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(xmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")

        ' The form is cleared first so that values from an earlier return cannot survive in cells
        ' or boxes that the new file leaves empty.
        Call ClearForm()
        Call ImportPartA_GEN1(xmlDoc, strVar, "PartA_GEN1", nsmgr)
        Call ImportPartA_GEN2For6(xmlDoc, strVar, "PartA_GEN2For6", nsmgr)

        Call ImportPARTA_BS(xmlDoc, strVar, "PARTA_BSFor6FrmAY13", nsmgr)
        Call ImportPartA_PL(xmlDoc, strVar, "PARTA_PL", nsmgr)
        Call ImportPartA_OI(xmlDoc, strVar, "PARTA_OI", nsmgr)
        Call ImportPARTA_QD(xmlDoc, strVar, "PARTA_QD", nsmgr)
        Call ImportVerification(xmlDoc, strVar, "Verification", nsmgr)

        Call ImportScheduleHP(xmlDoc, strVar, "ScheduleHP", nsmgr)
        Call ImportITR6ScheduleBP(xmlDoc, strVar, "CorpScheduleBP", nsmgr)
        Call ImportScheduleDPM(xmlDoc, strVar, "ScheduleDPM", nsmgr)
        Call ImportScheduleDOA(xmlDoc, strVar, "ScheduleDOA", nsmgr)
        Call ImportScheduleDEP(xmlDoc, strVar, "ScheduleDEP", nsmgr)
        Call ImportScheduleDCG(xmlDoc, strVar, "ScheduleDCG", nsmgr)
        Call ImportScheduleESR(xmlDoc, strVar, "ScheduleESR", nsmgr)
        Call ImportScheduleCGFor6(xmlDoc, strVar, "ScheduleCGFor23", nsmgr)
        Call ImportScheduleOS(xmlDoc, strVar, "ScheduleOS", nsmgr)
        Call ImportScheduleCYLA(xmlDoc, strVar, "ScheduleCYLA", nsmgr)
        Call ImportScheduleBFLA(xmlDoc, strVar, "ScheduleBFLA", nsmgr)
        Call ImportScheduleCFL(xmlDoc, strVar, "ScheduleCFL", nsmgr)
        Call ImportITR6ScheduleUD(xmlDoc, strVar, "ITR4ScheduleUD", nsmgr)

        Call ImportSchedule10A(xmlDoc, strVar, "Schedule10A", nsmgr)
        Call ImportSchedule10AA(xmlDoc, strVar, "Schedule10AA", nsmgr)
        Call ImportSchedule80G(xmlDoc, strVar, "Schedule80G", nsmgr)
        Call ImportSchedule80_IA(xmlDoc, strVar, "Schedule80_IA", nsmgr)
        Call ImportSchedule80_IB(xmlDoc, strVar, "Schedule80_IB", nsmgr)
        Call ImportSchedule80_IC(xmlDoc, strVar, "Schedule80_IC", nsmgr)
        Call ImportScheduleVIA(xmlDoc, strVar, "ScheduleVIA", nsmgr)
        Call ImportScheduleSI(xmlDoc, strVar, "ScheduleSI", nsmgr)
        Call ImportScheduleEI_PTI(xmlDoc, strVar, "ScheduleEI", nsmgr)

        Call ImportScheduleIT(xmlDoc, strVar, "ScheduleIT", nsmgr)
        Call ImportScheduleMAT(xmlDoc, strVar, "ScheduleMAT", nsmgr)
        Call ImportScheduleMATC(xmlDoc, strVar, "ScheduleMATC", nsmgr)
        Call ImportDDT(xmlDoc, strVar, "ScheduleDDT", nsmgr)
        Call ImportBBS(xmlDoc, strVar, "ScheduleBBS", nsmgr)

        Call ImportScheduleTDS2(xmlDoc, strVar, "ScheduleTDS2", nsmgr)
        Call ImportScheduleTDS3(xmlDoc, strVar, "ScheduleTDS3", nsmgr)
        Call ImportScheduleTCS(xmlDoc, strVar, "ScheduleTCS", nsmgr)
        Call ImportItrScheduleFsiAy2014(xmlDoc, strVar, "ItrScheduleFsiAy2014", nsmgr)
        Call ImportScheduleTR1(xmlDoc, strVar, "ScheduleTR1", nsmgr) 'sprITR2SchdTR
        Call ImportScheduleFA(xmlDoc, strVar, "ScheduleFA", nsmgr)
        ' A Change handler is raised for each of these five grids with a synthetic event at row 0,
        ' column 0, as if a cell had been edited, so the logic each handler runs from its grid's
        ' contents now sees the imported data.
        Call sprIncChargebleIT3_Change(New Object(),
                        New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3),
                        0, 0))
        Call sprAdvanceTax_Change(New Object(),
              New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax),
              0, 0))
        Call sprTDS16A_Change(New Object(),
              New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A),
              0, 0))
        Call sprTDS26QB_Change(New Object(),
              New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB),
              0, 0))
        Call sprTCS_Change(New Object(),
             New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS),
             0, 0))

        ' Part B is read after the handlers above have run, so any value it sets for a control
        ' those handlers also write replaces the handler's result.
        Call ImportPartB_TI(xmlDoc, strVar, "PartB-TI", nsmgr)
        Call ImportPartB_TTI(xmlDoc, strVar, "PartB_TTI", nsmgr)

    End Sub
    ''' <summary>
    ''' Fills sprITR2SchdFSI with foreign-source income, one row per country. Country details go in
    ''' columns 0-2, the income-head label in column 3, four amounts in columns 4-7 and the fifth
    ''' child's text in column 8.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' The XPath searches the whole document for this element by a fixed name, and only the
        ' first match is used.
        Dim nodechildList As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        Dim nodechild As XmlNode
        ' N is the target row and is shared by every country block. It moves forward only when a
        ' TotalCountryWise element is met, so every head element read before that lands in the
        ' same row.
        Dim N As Integer = 0
        Dim CountryName, CountryName1, CountryName2 As String
        If nodechildList Is Nothing Then Return
        If nodechildList.HasChildNodes Then
            ' The grid keeps its existing row count when there are three or fewer country blocks.
            ' With more, it is resized to one row per child element before any row is filled.
            If nodechildList.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = nodechildList.ChildNodes.Count
            End If
            For i = 0 To nodechildList.ChildNodes.Count - 1
                nodechild = nodechildList.ChildNodes.Item(i)
                If Not nodechild Is Nothing Then
                    ' Stripping the prefix reduces a name such as "ITRForm:ScheduleFsiAy2014" to
                    ' "ScheduleFsiAy2014". Children with any other name are skipped.
                    Select Case nodechild.Name.Replace(strVar, "")

                        Case "ScheduleFsiAy2014"
                            If nodechild.HasChildNodes Then
                                For j = 0 To nodechild.ChildNodes.Count - 1
                                    Dim node As XmlNode = nodechild.ChildNodes.Item(j)
                                    If Not node Is Nothing Then
                                        Select Case node.Name.Replace(strVar, "")

                                            ' The three identifying values are written into the
                                            ' row straight away and also kept in locals, so each
                                            ' later head branch can write them into row N again.
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(N, 0).Text = node.InnerText
                                                CountryName = node.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(N, 1).Text = node.InnerText
                                                CountryName1 = node.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(N, 2).Text = node.InnerText
                                                CountryName2 = node.InnerText
                                            Case "IncFromHP"
                                                ' A head is written only if at least one of its
                                                ' first four amounts is above zero. Val reads the
                                                ' leading number of the text and gives 0 for text
                                                ' that is not numeric. For example, amounts "0",
                                                ' "1500", "0", "0" pass the check, while all zeros
                                                ' leave the row untouched.
                                                If Val(node.ChildNodes(0).InnerText) > 0 Or Val(node.ChildNodes(1).InnerText) > 0 Or Val(node.ChildNodes(2).InnerText) > 0 Or Val(node.ChildNodes(3).InnerText) > 0 Then
                                                    ' Only this branch adds a row, and only when N has
                                                    ' already reached the current row count.
                                                    If N >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 3).Text = "House Property"
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 4).Text = Val(node.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 5).Text = Val(node.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 6).Text = Val(node.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 7).Text = Val(node.ChildNodes(3).InnerText)
                                                    ' XmlNodeList returns Nothing for an index past its
                                                    ' end, so a head with just four children gets an
                                                    ' empty column 8 and does not fail.
                                                    If node.ChildNodes(4) IsNot Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = node.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = ""
                                                    End If
                                                End If

                                            ' Unlike the house-property branch, this branch writes
                                            ' the saved country values into row N again before
                                            ' writing its own amounts.
                                            Case "IncFromBusiness"
                                                If Val(node.ChildNodes(0).InnerText) > 0 Or Val(node.ChildNodes(1).InnerText) > 0 Or Val(node.ChildNodes(2).InnerText) > 0 Or Val(node.ChildNodes(3).InnerText) > 0 Then

                                                    sprITR2SchdFSI_Sheet1.Cells(N, 0).Text = CountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 1).Text = CountryName1
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 2).Text = CountryName2

                                                    sprITR2SchdFSI_Sheet1.Cells(N, 3).Text = "Business or Profession"
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 4).Text = Val(node.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 5).Text = Val(node.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 6).Text = Val(node.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 7).Text = Val(node.ChildNodes(3).InnerText)
                                                    If node.ChildNodes(4) IsNot Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = node.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = ""
                                                    End If

                                                End If
                                            Case "IncCapGain"
                                                If Val(node.ChildNodes(0).InnerText) > 0 Or Val(node.ChildNodes(1).InnerText) > 0 Or Val(node.ChildNodes(2).InnerText) > 0 Or Val(node.ChildNodes(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 0).Text = CountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 1).Text = CountryName1
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 2).Text = CountryName2

                                                    sprITR2SchdFSI_Sheet1.Cells(N, 3).Text = "Capital Gain"
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 4).Text = Val(node.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 5).Text = Val(node.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 6).Text = Val(node.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 7).Text = Val(node.ChildNodes(3).InnerText)
                                                    If node.ChildNodes(4) IsNot Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = node.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = ""
                                                    End If
                                                End If

                                            Case "IncOthSrc"
                                                If Val(node.ChildNodes(0).InnerText) > 0 Or Val(node.ChildNodes(1).InnerText) > 0 Or Val(node.ChildNodes(2).InnerText) > 0 Or Val(node.ChildNodes(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 0).Text = CountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 1).Text = CountryName1
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 2).Text = CountryName2

                                                    sprITR2SchdFSI_Sheet1.Cells(N, 3).Text = "Other Sources"
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 4).Text = Val(node.ChildNodes(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 5).Text = Val(node.ChildNodes(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 6).Text = Val(node.ChildNodes(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(N, 7).Text = Val(node.ChildNodes(3).InnerText)
                                                    If node.ChildNodes(4) IsNot Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = node.ChildNodes(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(N, 8).Text = ""
                                                    End If
                                                End If

                                            ' TotalCountryWise marks the end of a country block:
                                            ' the row index moves on, and a row is added if needed
                                            ' so the next country has somewhere to go.
                                            Case "TotalCountryWise"
                                                N += 1
                                                If N >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1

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
    ''' Fills sprITR2SchdTR with one row per ScheduleTR element, holding country details, tax paid
    ''' and relief amounts, and the section relief is claimed under. The schedule-level totals and
    ''' the yes/no flag go into their own text boxes and combo box.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nodechildList As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        Dim nodechild As XmlNode
        If nodechildList Is Nothing Then Return
        If nodechildList.HasChildNodes Then
            ' N is declared inside the HasChildNodes branch because it is only needed while rows
            ' are being filled. It counts the ScheduleTR elements written so far and gives the row
            ' for the next one.
            Dim N As Integer = 0
            For i = 0 To nodechildList.ChildNodes.Count - 1
                nodechild = nodechildList.ChildNodes.Item(i)
                If Not nodechild Is Nothing Then
                    Select Case nodechild.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If nodechild.HasChildNodes Then
                                ' Before a ScheduleTR element is filled in, the grid grows by
                                ' exactly one row if N has reached the end. With two existing
                                ' rows, for example, the third element adds row index 2.
                                If N >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                                For j = 0 To nodechild.ChildNodes.Count - 1
                                    Dim node As XmlNode = nodechild.ChildNodes.Item(j)
                                    If Not node Is Nothing Then
                                        Select Case node.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(N, 0).Text = node.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(N, 1).Text = node.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(N, 2).Text = node.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                ' The two tax amounts are stored through Value as
                                                ' numbers from Val, not as text, so the change
                                                ' handler called after the loop can use them
                                                ' numerically. Text that is not numeric is stored as
                                                ' 0.
                                                sprITR2SchdTR_Sheet1.Cells(N, 3).Value = Val(node.InnerText)
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(N, 4).Value = Val(node.InnerText)
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(N, 5).Text = node.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row index moves on only after a ScheduleTR element that has
                                ' children, so an empty element does not use up a row.
                                N = N + 1
                            End If
                        ' These schedule-level totals are copied as text exactly as they appear in
                        ' the file, with no numeric conversion.
                        Case "TotalIncomeOutIndia"
                            txtTotTaxOnFSI.Text = nodechild.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = nodechild.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = nodechild.InnerText
                        ' Assigning Text to the combo box selects a matching item when there is
                        ' one. The flag is stored as whatever text the file holds.
                        Case "TaxPaidOutsideIndFlg"
                            cboTR.Text = nodechild.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = nodechild.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = nodechild.InnerText
                    End Select
                End If
            Next
            ' The grid's change handler is run once after every row is loaded, with the sheet as
            ' sender and no event arguments. It runs only when the schedule element has children.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, Nothing)
        End If

    End Sub

#End Region

End Class
