' Loads a saved income-tax return XML file into this form's spreadsheet grids and then stores one
' grid's rows in the database. ImportFromXML clears the stored ITR6IASDetail rows for the current
' assessee and year, loads the document, and hands it to one importer per form part or schedule in
' a fixed order. It then runs several grid change handlers and imports the Part B sections.
' Finally, it writes the IAS details grid back to ITR6IASDetail or resets that grid.
' ImportSchedule112A_115AD shows how each importer finds a section by XPath and copies child
' element text into grid cells.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the return in FileName into the form, using the intAssesseeNo, strFY and strAY fields
    ''' that the form sets elsewhere.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        ' On Error Resume Next sends any runtime error to the next line, so a failed load, query
        ' or importer does not stop the remaining steps.
        On Error Resume Next
        ' Stored IAS detail rows for this assessee and year are removed first, so nothing from an
        ' earlier import is left over. Single quotes in strFY are doubled so the year stays inside
        ' one SQL string literal.
        strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' "

        RunSql(strsql)
        ' The IAS details grid is widened to five columns before the importers run, and the save
        ' loop further down reads columns 0 to 3.
        sprIASDetails_Sheet1.ColumnCount = 5

        Dim document As XmlDocument = New XmlDocument()
        document.Load(FileName)
        ' Every importer builds its XPath as "//" + this prefix + section name, and strips the
        ' same prefix from element names before comparing them.
        Dim rootNodeText As String = "ITRForm:"
        ' Without this prefix binding, any XPath that contains "ITRForm:" would fail, because
        ' XPath resolves prefixes only through the namespace manager.
        Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(document.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")
        ImportPartA_GEN1(document, rootNodeText, "PartA_GEN1", nsmgr)
        ImportPartA_GEN2(document, rootNodeText, "PartA_GEN2For6", nsmgr)
        ImportPARTA_BS(document, rootNodeText, "PARTA_BSFor6FrmAY13", nsmgr)
        ImportPARTA_IndBS(document, rootNodeText, "PARTA_BSIndAS", nsmgr)
        ImportPartA_PL(document, rootNodeText, "PARTA_PL", nsmgr)
        ImportPartA_IndPL(document, rootNodeText, "PARTA_PLIndAS", nsmgr)
        ImportPartA_OI(document, rootNodeText, "PARTA_OI", nsmgr)
        ImportPARTA_QD_OL(document, rootNodeText, "PARTA_QD", nsmgr)
        ImportVerification(document, rootNodeText, "Verification", nsmgr)
        ImportScheduleHP(document, rootNodeText, "ScheduleHP", nsmgr)
        ImportScheduleBP(document, rootNodeText, "CorpScheduleBP", nsmgr)
        ImportScheduleDPM(document, rootNodeText, "ScheduleDPM", nsmgr)
        ImportScheduleDOA(document, rootNodeText, "ScheduleDOA", nsmgr)
        ImportScheduleDEP_DCG(document, rootNodeText, nsmgr)
        ImportScheduleESR(document, rootNodeText, "ScheduleESR", nsmgr)
        ImportScheduleCG(document, rootNodeText, "ScheduleCGFor23", nsmgr)
        ImportScheduleOS(document, rootNodeText, "ScheduleOS", nsmgr)
        ImportScheduleCYLA(document, rootNodeText, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(document, rootNodeText, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(document, rootNodeText, "ScheduleCFL", nsmgr)
        ImportScheduleUD(document, rootNodeText, "ITR4ScheduleUD", nsmgr)
        ' When the import leaves the first cell of the UD grid blank, that cell gets the
        ' assessment year strAY.
        If sprSchUD_Sheet1.Cells(0, 0).Text = "" Then sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        ImportSchedule10AA(document, rootNodeText, "Schedule10AA", nsmgr)
        ImportSchedule80G_80RA_80GGA(document, rootNodeText, "Schedule80G", nsmgr)
        ImportSchedule80_IA(document, rootNodeText, "Schedule80_IA", nsmgr)
        ImportSchedule80_IB(document, rootNodeText, "Schedule80_IB", nsmgr)
        ImportSchedule80_IC(document, rootNodeText, "Schedule80_IC", nsmgr)
        ImportScheduleVIA(document, rootNodeText, "ScheduleVIA", nsmgr)
        ImportScheduleSI(document, rootNodeText, "ScheduleSI", nsmgr)
        ImportScheduleEI_PTI(document, rootNodeText, "ScheduleEI", nsmgr)
        ImportScheduleIT(document, rootNodeText, "ScheduleIT", nsmgr)
        ImportScheduleMAT(document, rootNodeText, "ScheduleMAT", nsmgr)
        ImportScheduleMATC(document, rootNodeText, "ScheduleMATC", nsmgr)
        ImportDDT(document, rootNodeText, "ScheduleDDT", nsmgr)
        ImportBBS(document, rootNodeText, "ScheduleBBS", nsmgr)
        ImportScheduleTDS2(document, rootNodeText, "ScheduleTDS2", nsmgr)
        ImportScheduleTDS3(document, rootNodeText, "ScheduleTDS3", nsmgr)
        ImportScheduleTCS(document, rootNodeText, "ScheduleTCS", nsmgr)
        ImportScheduleFSI(document, rootNodeText, "ScheduleFSI", nsmgr)
        ImportScheduleTR1(document, rootNodeText, "ScheduleTR1", nsmgr)
        ImportScheduleFA(document, rootNodeText, "ScheduleFA", nsmgr)
        ImportScheduleGST(document, rootNodeText, "ScheduleGST", nsmgr)
        ImportScheduleFD(document, rootNodeText, "ScheduleFD", nsmgr)
        ImportScheduleSH_AL(document, rootNodeText, "ScheduleSH", nsmgr)
        ' This is the last schedule import. The change handlers below run after all schedule grids
        ' have been filled.
        ImportSchedule112A_115AD(document, rootNodeText, "Schedule112A", nsmgr)


        'TAX
        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        ' Each handler is called directly with an empty sender and a change event for cell (0,0)
        ' of its own grid, so the handler runs as if the user had edited that grid.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ' Part B is read only after the change handlers have run. Values that Part B puts into the
        ' grids therefore are not overwritten by those handlers in this method.
        ImportPartB_TI(document, rootNodeText, "PartB-TI", nsmgr)
        ImportPartB_TTI(document, rootNodeText, "PartB_TTI", nsmgr)
        ' Only a grid with at least one non-empty row is saved. Otherwise the grid is reset, and
        ' the table stays empty from the delete at the start.
        If sprIASDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' The delete is repeated right before inserting, so the rows stored for this assessee
            ' and year are exactly the rows now in the grid.
            strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "'"
            RunSql(strsql)
            strsql = "Select * from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "'"
            ' The rows were just deleted, so this select should return no rows, and the table
            ' serves only as the column layout for the new rows.
            Dim dt As DataTable = GetTable(strsql)
            Dim dr As DataRow
            ' Grid column 0 holds the description, column 1 the amount, column 2 the header and
            ' column 3 the account type.
            For R As Int16 = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("FY") = strFY
                dr.Item("Header") = sprIASDetails_Sheet1.Cells(R, 2).Text
                dr.Item("AccountType") = sprIASDetails_Sheet1.Cells(R, 3).Text
                dr.Item("Discription") = sprIASDetails_Sheet1.Cells(R, 0).Text
                ' Val turns the cell into a number, for example "1250.50" gives 1250.5, "12abc"
                ' gives 12, and a blank cell gives 0.
                dr.Item("Amount") = Val(sprIASDetails_Sheet1.Cells(R, 1).Value)
                dt.Rows.Add(dr)
            Next
            ' The filled table is passed to UpdateDataSet with the same select text that produced
            ' it.
            UpdateDataSet(strsql, dt)
        Else
            ' Setting RowCount to 0 and then to 2 drops every existing row, which leaves two blank
            ' rows in two columns.
            sprIASDetails_Sheet1.Columns.Count = 2
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
    End Sub


    ''' <summary>
    ''' Fills the 112A grid from the Schedule112A section and the 115AD grid from the Schedule115AD
    ''' section, then runs each grid's change handler. Child number i of a section goes to grid row
    ''' i, whatever its name, so a child with a different name still uses a row index and leaves
    ''' that row blank. A missing 112A section skips only the 112A part, but a missing 115AD section
    ''' ends the method.
    ''' </summary>
    Private Sub ImportSchedule112A_115AD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim node As XmlNode
        Dim child As XmlNode
        ' For example, with strVar "ITRForm:" this selects the first element named
        ' ITRForm:Schedule112A anywhere in the document.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode IsNot Nothing Then

            If RootNode.HasChildNodes Then
                For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                    node = RootNode.ChildNodes(i)
                    ' The row index moves up by one on each pass, so adding a single row is enough
                    ' to keep row i present. For example, a one-row grid with three children grows
                    ' to two rows and then to three.
                    If i >= sprCG112A_Sheet1.RowCount Then sprCG112A_Sheet1.RowCount += 1
                    If Not (node Is Nothing) Then

                        ' node.Name carries the prefix written in the file, so removing strVar
                        ' matches only elements whose prefix is "ITRForm"; for example,
                        ' "ITRForm:Schedule112ADtls" becomes "Schedule112ADtls".
                        Select Case node.Name.Replace(strVar, "")
                            Case "Schedule112ADtls"
                                If node.HasChildNodes Then
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        child = node.ChildNodes(j)
                                        If Not (child Is Nothing) Then


                                            ' Each known field has a fixed column from 0 to 14. An
                                            ' unknown field is ignored, and a repeated field
                                            ' overwrites the same cell.
                                            Select Case child.Name.Replace(strVar, "")

                                                Case "ISINCode"
                                                    ' The ISIN code and the share name are set as Text.
                                                    ' The numeric fields below are set through Value and
                                                    ' are still the raw strings from the XML.
                                                    sprCG112A_Sheet1.Cells(i, 0).Text = child.InnerText
                                                Case "ShareUnitName"
                                                    sprCG112A_Sheet1.Cells(i, 1).Text = child.InnerText
                                                Case "NumSharesUnits"
                                                    sprCG112A_Sheet1.Cells(i, 2).Value = child.InnerText
                                                Case "SalePricePerShareUnit"
                                                    sprCG112A_Sheet1.Cells(i, 3).Value = child.InnerText
                                                Case "TotSaleValue"
                                                    sprCG112A_Sheet1.Cells(i, 4).Value = child.InnerText
                                                Case "CostAcqWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 5).Value = child.InnerText
                                                Case "AcquisitionCost"
                                                    sprCG112A_Sheet1.Cells(i, 6).Value = child.InnerText
                                                Case "LTCGBeforelowerB1B2"
                                                    sprCG112A_Sheet1.Cells(i, 7).Value = child.InnerText
                                                Case "FairMktValuePerShareunit"
                                                    sprCG112A_Sheet1.Cells(i, 8).Value = child.InnerText
                                                Case "TotFairMktValueCapAst"
                                                    sprCG112A_Sheet1.Cells(i, 9).Value = child.InnerText
                                                Case "FullValueConsdr"
                                                    sprCG112A_Sheet1.Cells(i, 10).Value = child.InnerText
                                                Case "CostImprvWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 11).Value = child.InnerText
                                                Case "ExpExclCnctTransfer"
                                                    sprCG112A_Sheet1.Cells(i, 12).Value = child.InnerText
                                                Case "TotalDeductions"
                                                    sprCG112A_Sheet1.Cells(i, 13).Value = child.InnerText
                                                Case "Balance"
                                                    sprCG112A_Sheet1.Cells(i, 14).Value = child.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next

            End If
            ' The handler is called with no sender or event data whenever the 112A section exists,
            ' even when the section has no children.
            sprCG112A_Change(Nothing, Nothing)
        End If

        ' The 115AD section is looked up on its own, whatever happened with 112A.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule115AD", nsmgr)
        ' When the section is missing, the method returns before the 115AD change handler runs.
        If RootNode Is Nothing Then Return

        If RootNode.HasChildNodes Then
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                node = RootNode.ChildNodes(i)
                ' This grows the 115AD grid one row at a time in the same way as the 112A grid.
                If i >= sprCG115AD_Sheet1.RowCount Then sprCG115AD_Sheet1.RowCount += 1
                If Not (node Is Nothing) Then

                    ' The same prefix stripping applies, so only Schedule115ADDtls children are
                    ' read, and every other child leaves its row blank.
                    Select Case node.Name.Replace(strVar, "")
                        Case "Schedule115ADDtls"
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    child = node.ChildNodes(j)
                                    If Not (child Is Nothing) Then


                                        ' The 115AD columns use the same field-to-column layout as
                                        ' the 112A grid, so the two grids line up column for
                                        ' column.
                                        Select Case child.Name.Replace(strVar, "")

                                            Case "ISINCode"
                                                sprCG115AD_Sheet1.Cells(i, 0).Text = child.InnerText
                                            Case "ShareUnitName"
                                                sprCG115AD_Sheet1.Cells(i, 1).Text = child.InnerText
                                            Case "NumSharesUnits"
                                                sprCG115AD_Sheet1.Cells(i, 2).Value = child.InnerText
                                            Case "SalePricePerShareUnit"
                                                sprCG115AD_Sheet1.Cells(i, 3).Value = child.InnerText
                                            Case "TotSaleValue"
                                                sprCG115AD_Sheet1.Cells(i, 4).Value = child.InnerText
                                            Case "CostAcqWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 5).Value = child.InnerText
                                            Case "AcquisitionCost"
                                                sprCG115AD_Sheet1.Cells(i, 6).Value = child.InnerText
                                            Case "LTCGBeforelowerB1B2"
                                                sprCG115AD_Sheet1.Cells(i, 7).Value = child.InnerText
                                            Case "FairMktValuePerShareunit"
                                                sprCG115AD_Sheet1.Cells(i, 8).Value = child.InnerText
                                            Case "TotFairMktValueCapAst"
                                                sprCG115AD_Sheet1.Cells(i, 9).Value = child.InnerText
                                            Case "FullValueConsdr"
                                                sprCG115AD_Sheet1.Cells(i, 10).Value = child.InnerText
                                            Case "CostImprvWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 11).Value = child.InnerText
                                            Case "ExpExclCnctTransfer"
                                                sprCG115AD_Sheet1.Cells(i, 12).Value = child.InnerText
                                            Case "TotalDeductions"
                                                sprCG115AD_Sheet1.Cells(i, 13).Value = child.InnerText
                                            Case "Balance"
                                                sprCG115AD_Sheet1.Cells(i, 14).Value = child.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' This runs whenever the 115AD section exists, including when it has no children, so the
        ' grid's dependent values are refreshed after every import.
        sprCG115AD_Change(Nothing, Nothing)

    End Sub

End Class
