' Loads a saved income tax return from an XML file into this form. ImportFromXML registers the
' "ITRForm" prefix and clears the form. It then passes the loaded document, the prefix and the
' namespace manager to a fixed sequence of section importers. Each importer finds its schedule
' node and copies child values into grids and text boxes. Between the schedule imports and the two
' Part B imports, several grid change handlers are invoked directly so their recalculations run on
' the imported rows.
Imports System
Imports System.Math
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for an XML import; every section importer shares the one XmlDocument and
    ''' namespace manager created here, so the file is parsed only once.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        ' Any runtime error here moves on to the next statement, so an error coming back from one
        ' importer call does not stop the calls after it.
        On Error Resume Next
        Dim XmlDoc As New XmlDocument
        XmlDoc.Load(FileName)
        ' Prefix that importers put in front of element names in their XPath queries and strip
        ' from node names with Replace before matching them.
        Dim sVarible = "ITRForm:"

        ' The prefix must be registered with the manager before any query uses it, because XPath
        ' with an undeclared prefix raises an error instead of returning Nothing.
        Dim nsmgr As New System.Xml.XmlNamespaceManager(XmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")

        ' Runs before every section import, so anything ClearForm sets is then overwritten by the
        ' values the importers read.
        ClearForm()
        ' Importers run in this order; a later one that writes the same control as an earlier one
        ' leaves its own value.
        ImportPartA_GEN1(XmlDoc, sVarible, "PartA_GEN1", nsmgr)
        ImportPartA_GEN2For6(XmlDoc, sVarible, "PartA_GEN2For6", nsmgr)
        ImportPARTA_BS(XmlDoc, sVarible, "PARTA_BSFor6FrmAY13", nsmgr)
        ImportPartA_PL(XmlDoc, sVarible, "PARTA_PL", nsmgr)
        ImportPartA_OI(XmlDoc, sVarible, "PARTA_OI", nsmgr)
        ImportPARTA_QD(XmlDoc, sVarible, "PARTA_QD", nsmgr)
        ImportVerification(XmlDoc, sVarible, "Verification", nsmgr)
        ImportScheduleHP(XmlDoc, sVarible, "ScheduleHP", nsmgr)
        ImportITR6ScheduleBP(XmlDoc, sVarible, "CorpScheduleBP", nsmgr)
        ImportScheduleDPM(XmlDoc, sVarible, "ScheduleDPM", nsmgr)
        ImportScheduleDOA(XmlDoc, sVarible, "ScheduleDOA", nsmgr)
        ImportScheduleDEP(XmlDoc, sVarible, "ScheduleDEP", nsmgr)
        ImportScheduleDCG(XmlDoc, sVarible, "ScheduleDCG", nsmgr)
        ImportScheduleESR(XmlDoc, sVarible, "ScheduleESR", nsmgr)
        ImportScheduleCGFor6(XmlDoc, sVarible, "ScheduleCGFor23", nsmgr)
        ImportScheduleOS(XmlDoc, sVarible, "ScheduleOS", nsmgr)
        ImportScheduleCYLA(XmlDoc, sVarible, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(XmlDoc, sVarible, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(XmlDoc, sVarible, "ScheduleCFL", nsmgr)
        ImportITR6ScheduleUD(XmlDoc, sVarible, "ITR4ScheduleUD", nsmgr)
        ImportSchedule10A(XmlDoc, sVarible, "Schedule10A", nsmgr)
        ImportSchedule10AA(XmlDoc, sVarible, "Schedule10AA", nsmgr)
        ImportSchedule80G(XmlDoc, sVarible, "Schedule80G", nsmgr)
        ImportSchedule80_IA(XmlDoc, sVarible, "Schedule80_IA", nsmgr)
        ImportSchedule80_IB(XmlDoc, sVarible, "Schedule80_IB", nsmgr)
        ImportSchedule80_IC(XmlDoc, sVarible, "Schedule80_IC", nsmgr)
        ImportScheduleVIA(XmlDoc, sVarible, "ScheduleVIA", nsmgr)
        ImportScheduleSI(XmlDoc, sVarible, "ScheduleSI", nsmgr)
        ImportScheduleEI(XmlDoc, sVarible, "ScheduleEI", nsmgr)
        ImportScheduleIT(XmlDoc, sVarible, "ScheduleIT", nsmgr)
        ImportScheduleMAT(XmlDoc, sVarible, "ScheduleMAT", nsmgr)
        ImportScheduleMATC(XmlDoc, sVarible, "ScheduleMATC", nsmgr)
        ImportDDT(XmlDoc, sVarible, "ScheduleDDT", nsmgr)
        ImportBBS(XmlDoc, sVarible, "ScheduleBBS", nsmgr)
        ImportScheduleTDS2(XmlDoc, sVarible, "ScheduleTDS2", nsmgr)
        ImportScheduleTDS3(XmlDoc, sVarible, "ScheduleTDS3", nsmgr)
        ImportScheduleTCS(XmlDoc, sVarible, "ScheduleTCS", nsmgr)
        ImportItrScheduleFsiAy2014(XmlDoc, sVarible, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleTR1(XmlDoc, sVarible, "ScheduleTR1", nsmgr)
        ImportScheduleFA(XmlDoc, sVarible, "ScheduleFA", nsmgr)
        ' Each handler is called with a throwaway sender and a ChangeEventArgs for cell (0,0) of
        ' its own spread, running its recalculation as if the user had edited that grid after the
        ' schedules above were loaded.
        sprIncChargebleIT3_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ' The Part B sections are imported after the handler calls, so any field those handlers
        ' write that Part B also supplies ends up holding the value from the file.
        ImportPartB_TI(XmlDoc, sVarible, "PartB-TI", nsmgr)
        ImportPartB_TTI(XmlDoc, sVarible, "PartB_TTI", nsmgr)
    End Sub

    ''' <summary>
    ''' Fills the foreign-source-income grid, one row per country block. Country name, code and tax
    ''' number go to columns 0 to 2. Each income head with a positive amount writes its label in
    ''' column 3, four amounts in columns 4 to 7 and an optional fifth value in column 8. All of
    ''' these writes go to row iRow, which only a TotalCountryWise element advances.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first matching element.
        Dim XmlNode_Root As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        Dim iRow As Integer = 0
        ' When the file has no such schedule, the grid keeps whatever rows and values it already
        ' had.
        If XmlNode_Root Is Nothing Then Exit Sub

        If XmlNode_Root.HasChildNodes = True Then
            ' Row count is set from the number of children only above three; with 5 children the
            ' sheet gets 5 rows, while with 2 it keeps its current count and relies on the growth
            ' steps below.
            If XmlNode_Root.ChildNodes.Count > 3 Then sprITR2SchdFSI_Sheet1.RowCount = XmlNode_Root.ChildNodes.Count
            For icnt As Integer = 0 To XmlNode_Root.ChildNodes.Count - 1
                Dim XmlNode_Level1 As XmlNode
                XmlNode_Level1 = XmlNode_Root.ChildNodes(icnt)
                If XmlNode_Level1 Is Nothing Then Continue For

                ' Declared without initialisers inside the loop, so in Visual Basic they keep the
                ' previous block's values when a block omits an element; the income-head cases
                ' copy them onto row iRow.
                Dim CountryName As String
                Dim CountryCode As String
                Dim TaxIdentificationNo As String

                ' Node names carry the prefix as written in the file, for example
                ' "ITRForm:ScheduleFsiAy2014", so it is removed before comparing with the bare
                ' names below.
                Select Case XmlNode_Level1.Name.Replace(strVar, "")
                    Case "ScheduleFsiAy2014"
                        If XmlNode_Level1.HasChildNodes Then
                            For icj As Integer = 0 To XmlNode_Level1.ChildNodes.Count - 1
                                Dim XMLNode_Level2 As XmlNode
                                XMLNode_Level2 = XmlNode_Level1.ChildNodes(icj)
                                If XMLNode_Level2 Is Nothing Then Continue For

                                Select Case XMLNode_Level2.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = XMLNode_Level2.InnerText
                                        CountryName = XMLNode_Level2.InnerText
                                    Case "CountryCode"
                                        sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = XMLNode_Level2.InnerText
                                        CountryCode = XMLNode_Level2.InnerText
                                    Case "TaxIdentificationNo"
                                        sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = XMLNode_Level2.InnerText
                                        TaxIdentificationNo = XMLNode_Level2.InnerText
                                    Case "IncFromHP"
                                        ' The row is written when any of the first four children
                                        ' reads above zero; Val returns 0 for empty or non-numeric
                                        ' text. For example, "0", "0", "1500", "0" writes the row,
                                        ' and all zeros skip it.
                                        If Val(XMLNode_Level2.ChildNodes(0).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(1).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(2).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(3).InnerText) > 0 Then
                                            ' Adds one row when iRow has reached the end, so with
                                            ' RowCount 3 and iRow 3 the sheet grows to 4 before
                                            ' the cells are written.
                                            If iRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "House Property"
                                            ' Cells get the result of Val rather than the raw
                                            ' text, so "1500.50" is shown as 1500.5.
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = Val(XMLNode_Level2.ChildNodes(0).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = Val(XMLNode_Level2.ChildNodes(1).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = Val(XMLNode_Level2.ChildNodes(2).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = Val(XMLNode_Level2.ChildNodes(3).InnerText)
                                            ' XmlNodeList returns Nothing for an index past its
                                            ' end, so a head without a fifth child gets an empty
                                            ' column 8 instead of an error.
                                            If Not XMLNode_Level2.ChildNodes(4) Is Nothing Then sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XMLNode_Level2.ChildNodes(4).InnerText Else sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                        End If
                                    Case "IncFromBusiness"
                                        If Val(XMLNode_Level2.ChildNodes(0).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(1).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(2).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(3).InnerText) > 0 Then
                                            ' Copies the country fields saved from earlier in the
                                            ' same block onto this row, together with the head
                                            ' label and amounts.
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = CountryName
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = CountryCode
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = TaxIdentificationNo
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Business or Profession"
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = Val(XMLNode_Level2.ChildNodes(0).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = Val(XMLNode_Level2.ChildNodes(1).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = Val(XMLNode_Level2.ChildNodes(2).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = Val(XMLNode_Level2.ChildNodes(3).InnerText)
                                            If Not XMLNode_Level2.ChildNodes(4) Is Nothing Then sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XMLNode_Level2.ChildNodes(4).InnerText Else sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                        End If
                                    Case "IncCapGain"
                                        If Val(XMLNode_Level2.ChildNodes(0).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(1).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(2).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(3).InnerText) > 0 Then
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = CountryName
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = CountryCode
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = TaxIdentificationNo
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Capital Gain"
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = Val(XMLNode_Level2.ChildNodes(0).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = Val(XMLNode_Level2.ChildNodes(1).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = Val(XMLNode_Level2.ChildNodes(2).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = Val(XMLNode_Level2.ChildNodes(3).InnerText)
                                            If Not XMLNode_Level2.ChildNodes(4) Is Nothing Then sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XMLNode_Level2.ChildNodes(4).InnerText Else sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                        End If
                                    Case "IncOthSrc"
                                        If Val(XMLNode_Level2.ChildNodes(0).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(1).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(2).InnerText) > 0 Or Val(XMLNode_Level2.ChildNodes(3).InnerText) > 0 Then
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = CountryName
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = CountryCode
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = TaxIdentificationNo
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Other Sources"
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = Val(XMLNode_Level2.ChildNodes(0).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = Val(XMLNode_Level2.ChildNodes(1).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = Val(XMLNode_Level2.ChildNodes(2).InnerText)
                                            sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = Val(XMLNode_Level2.ChildNodes(3).InnerText)
                                            If Not XMLNode_Level2.ChildNodes(4) Is Nothing Then sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XMLNode_Level2.ChildNodes(4).InnerText Else sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                        End If
                                    ' Marks the end of a country block; its own amounts are not
                                    ' read, it only moves the next country to a new row.
                                    Case "TotalCountryWise"
                                        iRow += 1
                                        ' Grows the sheet by one row when the advanced index would
                                        ' fall past the last row.
                                        If iRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                End Select
                            Next
                        End If

                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the tax relief grid with one row per ScheduleTR element and copies the schedule-level
    ''' totals and flag into their controls. After all children are read, it calls the grid's change
    ''' handler once.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ChangeArgs As FarPoint.Win.Spread.ChangeEventArgs
        On Error Resume Next
        Dim XmlNode_Root As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        If XmlNode_Root Is Nothing Then Exit Sub
        If XmlNode_Root.HasChildNodes = True Then
            Dim XmlNode_Level1 As XmlNode
            Dim iRow As Integer = 0
            For icnt As Integer = 0 To XmlNode_Root.ChildNodes.Count - 1
                XmlNode_Level1 = XmlNode_Root.ChildNodes(icnt)
                If XmlNode_Level1 Is Nothing Then Continue For

                Select Case XmlNode_Level1.Name.Replace(strVar, "")
                    Case "ScheduleTR"
                        If XmlNode_Level1.HasChildNodes Then
                            ' The row is added before its cells are written, so a fourth
                            ' ScheduleTR block on a three-row sheet first raises RowCount to 4.
                            If iRow >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1

                            For icj As Integer = 0 To XmlNode_Level1.ChildNodes.Count - 1
                                Dim XMLNode_Level2 As XmlNode
                                XMLNode_Level2 = XmlNode_Level1.ChildNodes(icj)
                                If XMLNode_Level2 Is Nothing Then Continue For

                                Select Case XMLNode_Level2.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 0).Text = XMLNode_Level2.InnerText
                                    Case "CountryCode"
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 1).Text = XMLNode_Level2.InnerText
                                    Case "TaxIdentificationNo"
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 2).Text = XMLNode_Level2.InnerText
                                    Case "TaxPaidOutsideIndia"
                                        ' Amount columns get numeric values from Val, which reads
                                        ' only the leading number, so "12,500" gives 12 and text
                                        ' with no leading digits gives 0.
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 3).Value = Val(XMLNode_Level2.InnerText)
                                    Case "TaxReliefOutsideIndia"
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 4).Value = Val(XMLNode_Level2.InnerText)
                                    Case "ReliefClaimedUsSection"
                                        ' The section reference is kept as text, unlike the two
                                        ' amount columns before it.
                                        sprITR2SchdTR_Sheet1.Cells(iRow, 5).Text = XMLNode_Level2.InnerText
                                End Select
                            Next
                            ' The row index advances only after a ScheduleTR element that has
                            ' children; an empty one takes no row.
                            iRow += 1
                        End If
                    ' Schedule-level totals are copied as raw text without Val, so the boxes show
                    ' exactly what the file holds.
                    Case "TotalIncomeOutIndia"
                        txtTotTaxOnFSI.Text = XmlNode_Level1.InnerText
                    Case "TaxReliefOutsideIndiaDTAA"
                        txtTotIncDTAAppl.Text = XmlNode_Level1.InnerText
                    Case "TaxReliefOutsideIndiaNotDTAA"
                        txtTotIncDTANotAppl.Text = XmlNode_Level1.InnerText
                    Case "TaxPaidOutsideIndFlg"
                        ' Assigning Text shows the file's value in the combo as written, whether
                        ' or not it matches one of the combo's items.
                        cboTR.Text = XmlNode_Level1.InnerText
                    Case "AmtTaxRefunded"
                        txtTotalTaxRefund.Text = XmlNode_Level1.InnerText
                    Case "AssmtYrTaxRelief"
                        txtTaxReliefAY.Text = XmlNode_Level1.InnerText
                End Select
            Next
            ' Called once after every row and total is loaded, with the sheet as sender, so
            ' whatever the handler derives from the grid uses the imported data.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, ChangeArgs)
        End If

    End Sub

End Class
