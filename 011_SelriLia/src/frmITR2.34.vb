' Keeps derived totals on a tax-return form in step as the user types, adds rows to FarPoint
' Spread grids when the user moves past the last row, and loads a saved return from XML into the
' form's text boxes and grids. ImportFromXML loads the document, binds the "ITRForm" prefix, and
' calls one import routine per schedule in a fixed order. Afterwards it reads fixed grid cells and
' re-runs some Change handlers so that dependent totals follow the imported data. Each import
' routine finds its root element by XPath using the prefix, then walks the child elements. It
' strips the prefix from each name and switches on the result to choose a text box or grid cell.
Imports SelriLia.CrystalPreview
Imports SelriLia.Common
Imports SelriLia.BCRYP2
Imports SelriLia.GitaMethods
Imports SelriLia.BLEDIT

Imports SelriLia.StaticValues
Imports SelriLia.GenerateITR
Imports System.Xml
Imports System.Data.Sql

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Advance Addrows"



    ''' <summary>
    ''' Shared by three text boxes, so editing any of them recomputes the gross figure; Val reads
    ''' the leading number of each text and gives 0 for text with no leading number. Example: net
    ''' 50000, expenditure 20000, unabsorbed 40000 gives -10000, which the check below clamps to 0.
    ''' </summary>
    Private Sub txtExpenditureIncome_TextChanged(sender As Object, e As EventArgs) Handles txtExpenditureIncome.TextChanged, txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        ' Re-reads the value just written, so a negative result is shown as 0 instead of a
        ' negative amount.
        If Val(txtGrossAgri.Text) < 0 Then
            txtGrossAgri.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' AdvanceNext is true only when the user advances forward past the edge of the grid; this grid
    ''' then grows by one row appended at the very end, unlike the grids below.
    ''' </summary>
    Private Sub spros2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the total from scratch on every cell change, summing column 6 from row 0 up to the
    ''' last non-empty row; empty rows in between add 0 through Val.
    ''' </summary>
    Private Sub spros2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Int16 = 0

        ' Reset first; without it each change would add the whole column again onto the previous
        ' total.
        txtDTAA.Text = 0
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' Example: column 6 holding 1000, an empty row, then 250 gives 1250.
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Inserts the new row at NonEmptyRowCount, directly after the last row holding data, so it
    ''' lands before any trailing empty rows rather than at the end; the handlers below for the
    ''' other deduction grids follow the same pattern.
    ''' </summary>
    Private Sub sprDeduct1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext = True Then
            sprDeduct1_Sheet1.AddRows(sprDeduct1_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext = True Then
            sprDeduct2_Sheet1.AddRows(sprDeduct2_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct31_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct31.Advance
        If e.AdvanceNext = True Then
            sprDeduct31_Sheet1.AddRows(sprDeduct31_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct32_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct32.Advance
        If e.AdvanceNext = True Then
            sprDeduct32_Sheet1.AddRows(sprDeduct32_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct4.Advance
        If e.AdvanceNext = True Then
            sprDeduct4_Sheet1.AddRows(sprDeduct4_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct51_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct51.Advance
        If e.AdvanceNext = True Then
            sprDeduct51_Sheet1.AddRows(sprDeduct51_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct52_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct52.Advance
        If e.AdvanceNext = True Then
            sprDeduct52_Sheet1.AddRows(sprDeduct52_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct6_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct6.Advance
        If e.AdvanceNext = True Then
            sprDeduct6_Sheet1.AddRows(sprDeduct6_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct7_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct7.Advance
        If e.AdvanceNext = True Then
            sprDeduct7_Sheet1.AddRows(sprDeduct7_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprDeduct8_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If e.AdvanceNext = True Then
            sprDeduct8_Sheet1.AddRows(sprDeduct8_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' This grid is also filled by ImportItrScheduleFsiAy2014, which grows it in steps of five
    ''' rather than one row at a time.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.AddRows(sprITR2SchFAG_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub


#End Region

    ''' <summary>
    ''' On Error Resume Next makes any runtime error, whether from loading the file or from a called
    ''' routine, continue at the next statement here. An import can therefore finish with only some
    ''' schedules filled in.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        On Error Resume Next
        Dim XmlDoc As New XmlDocument
        XmlDoc.Load(FileName)

        ' Used both to build XPath queries and to strip the prefix from element names. Element
        ' names only match the Select Case labels when the document itself writes its elements
        ' with this prefix.
        Dim strVar As String = "ITRForm:"

        ' The prefix must be registered with the manager, or the "//ITRForm:..." queries in the
        ' import routines cannot be evaluated.
        Dim nsmgr As New XmlNamespaceManager(XmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        ImportPartA_GEN1(XmlDoc, strVar, "PartA_GEN1", nsmgr)

        ImportPartB_TIAndPartB_TTI(XmlDoc, strVar, nsmgr)
        ImportSchedule_Var_TRP_S_HP(XmlDoc, strVar, nsmgr)
        ImportScheduleCGFor23(XmlDoc, strVar, "ScheduleCGFor23", nsmgr)
        'Total Capital Gain On Sale Of STCG And LTCG
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(52, 4).Value)
        ' Read only after ImportScheduleCGFor23 has run, so these totals come from the fixed total
        ' cells of the freshly imported STCG and LTCG grids.
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(71, 4).Value)

        ImportScheduleOS(XmlDoc, strVar, "ScheduleOS", nsmgr) 'OS

        ImportScheduleVIA(XmlDoc, strVar, "ScheduleVIA", nsmgr) 'Ch VI-A deductions

        ImportScheduleCYLA(XmlDoc, strVar, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(XmlDoc, strVar, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(XmlDoc, strVar, "ScheduleCFL", nsmgr)

        ImportSchedule80G(XmlDoc, strVar, "Schedule80G", nsmgr)

        ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(XmlDoc, strVar, nsmgr)

        ImportScheduleFA(XmlDoc, strVar, "ScheduleFA", nsmgr)
        ImportSchedule5AALPTI(XmlDoc, strVar, "Schedule5A2014", nsmgr)
        ImportItrScheduleFsiAy2014(XmlDoc, strVar, "ItrScheduleFsiAy2014", nsmgr) 'Schedule FSI
        ' Calls these Change handlers directly so that whatever they derive is recomputed from the
        ' imported grid contents. The sender is a bare Object and the cell position is 0,0, which
        ' is what a handler reading either would see.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
    End Sub

    ''' <summary>
    ''' Each ScheduleFsiAy2014 element is one country block. Its name, code and identification
    ''' number are kept in locals and copied onto every income row that follows within the block.
    ''' Each of the four income-head elements writes one grid row: a fixed label in column 3, and
    ''' the text of its first four child elements in columns 4 to 7. Identification elements must
    ''' come before the income elements in a block. Otherwise the row gets the previous block's
    ''' values, or Nothing for the first block.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CountryName As String
        Dim CountryCode As String
        Dim TaxIdentificationNo As String
        Dim node As XmlNode
        Dim CurNode As XmlNode
        Dim RowID As Integer
        RowID = 0

        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If

        If node.HasChildNodes Then
            For i As Integer = 0 To node.ChildNodes.Count - 1
                CurNode = node.ChildNodes(i)
                If CurNode Is Nothing Then
                    Continue For
                End If
                Dim NodeName As String = CurNode.Name.Replace(strVar, "")
                Select Case NodeName
                    Case "ScheduleFsiAy2014"
                        If CurNode.HasChildNodes Then

                            ' Before each block, adds five rows when fewer than four remain from
                            ' RowID, leaving room for the up to four income rows a block can
                            ' write. Example: RowCount 5 and RowID 2 gives 6 > 5, so the grid
                            ' grows to 10.
                            If RowID + 4 > sprITR2SchdFSI_Sheet1.RowCount Then
                                sprITR2SchdFSI_Sheet1.RowCount += 5
                            End If

                            For j As Integer = 0 To CurNode.ChildNodes.Count - 1
                                Dim CurNode1 As XmlNode = CurNode.ChildNodes(j)
                                If CurNode1 Is Nothing Then
                                    Continue For
                                End If
                                Dim NodeName1 As String = CurNode1.Name.Replace(strVar, "")
                                Select Case NodeName1
                                    Case "CountryName"
                                        CountryName = CurNode1.InnerText
                                    Case "CountryCode"
                                        CountryCode = CurNode1.InnerText
                                    Case "TaxIdentificationNo"
                                        TaxIdentificationNo = CurNode1.InnerText
                                    Case "IncFromSal"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 0).Text = CountryName
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 1).Text = CountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 2).Text = TaxIdentificationNo ''c3 TAX IDENTIFICATION NO
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 3).Text = "Salary"
                                        ' Children are taken by position, not by name, so the four
                                        ' amounts must appear in document order. An income element
                                        ' with fewer than four children raises an error here. That
                                        ' error is not handled in this routine, so it ends the
                                        ' routine and the caller's On Error Resume Next resumes
                                        ' after the call.
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 4).Text = CurNode1.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 5).Text = CurNode1.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 6).Text = CurNode1.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 7).Text = CurNode1.ChildNodes(3).InnerText
                                        ' RowID advances per income row, not per country, so a
                                        ' country with three income heads occupies three
                                        ' consecutive rows.
                                        RowID = RowID + 1
                                    Case "IncFromHP"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 0).Text = CountryName
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 1).Text = CountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 2).Text = TaxIdentificationNo ''c3 TAX IDENTIFICATION NO
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 3).Text = "House Property"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 4).Text = CurNode1.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 5).Text = CurNode1.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 6).Text = CurNode1.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 7).Text = CurNode1.ChildNodes(3).InnerText
                                        RowID = RowID + 1
                                    Case "IncCapGain"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 0).Text = CountryName
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 1).Text = CountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 2).Text = TaxIdentificationNo ''c3 TAX IDENTIFICATION NO
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 3).Text = "Capital Gain"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 4).Text = CurNode1.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 5).Text = CurNode1.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 6).Text = CurNode1.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 7).Text = CurNode1.ChildNodes(3).InnerText
                                        RowID = RowID + 1
                                    Case "IncOthSrc"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 0).Text = CountryName
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 1).Text = CountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 2).Text = TaxIdentificationNo ''c3 TAX IDENTIFICATION NO
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 3).Text = "Other Sources"
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 4).Text = CurNode1.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 5).Text = CurNode1.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 6).Text = CurNode1.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(RowID, 7).Text = CurNode1.ChildNodes(3).InnerText

                                        RowID = RowID + 1

                                End Select
                            Next


                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the scalar tax-relief totals into text boxes and turns each ScheduleTR element into
    ''' one grid row. Row fields are matched by name to columns 0 to 5, so their order within a row
    ''' does not matter. A field missing from the XML leaves that cell's existing text unchanged.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CurNode As XmlNode
        Dim RowID As Integer

        Dim node As XmlNode

        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If

        If node.HasChildNodes Then
            RowID = 0
            For i As Integer = 0 To node.ChildNodes.Count - 1
                CurNode = node.ChildNodes(i)
                If CurNode Is Nothing Then
                    Continue For
                End If
                Dim NodeName As String = CurNode.Name.Replace(strVar, "")
                Select Case NodeName
                    Case "TotalTaxPaidOutsideIndia"
                        txtTotTaxOnFSI.Text = CurNode.InnerText

                    Case "TaxReliefOutsideIndiaDTAA"
                        txtTotIncDTAAppl.Text = CurNode.InnerText

                    Case "TaxReliefOutsideIndiaNotDTAA"
                        txtTotIncDTANotAppl.Text = CurNode.InnerText

                    Case "TaxPaidOutsideIndFlg"
                        ' The flag text is assigned as-is to the combo box's Text.
                        cboTR.Text = CurNode.InnerText

                    Case "AmtTaxRefunded"
                        txtTotalTaxRefund.Text = CurNode.InnerText

                    Case "AssmtYrTaxRelief"
                        txtTaxReliefAY.Text = CurNode.InnerText


                    Case "ScheduleTR"
                        If CurNode.HasChildNodes Then
                            ' Grows the grid by a single row only once RowID has reached RowCount,
                            ' so rows already present are reused first.
                            If RowID >= sprITR2SchdTR_Sheet1.RowCount Then
                                sprITR2SchdTR_Sheet1.RowCount += 1
                            End If
                            For j As Integer = 0 To CurNode.ChildNodes.Count - 1
                                Dim CurNode1 As XmlNode = CurNode.ChildNodes(j)
                                If CurNode1 Is Nothing Then
                                    Continue For
                                End If
                                Dim NodeName1 As String = CurNode1.Name.Replace(strVar, "")
                                Select Case NodeName1
                                    Case "CountryName"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 0).Text = CurNode1.InnerText

                                    Case "CountryCode"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 1).Text = CurNode1.InnerText

                                    Case "TaxIdentificationNo"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 2).Text = CurNode1.InnerText

                                    Case "TaxPaidOutsideIndia"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 3).Text = CurNode1.InnerText


                                    Case "TaxReliefOutsideIndia"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 4).Text = CurNode1.InnerText


                                    Case "ReliefClaimedUsSection"
                                        sprITR2SchdTR_Sheet1.Cells(RowID, 5).Text = CurNode1.InnerText


                                End Select
                            Next
                            ' Advances once per ScheduleTR element that has children, even if none
                            ' of its fields matched a known name.
                            RowID = RowID + 1
                        End If

                End Select
            Next
        End If

        ' Runs after all rows are written so the handler sees the complete grid. It is reached
        ' even when the root has no children, but not when the root element is missing, because of
        ' the early exit.
        sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))

    End Sub

End Class
