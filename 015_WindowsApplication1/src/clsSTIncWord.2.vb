' Builds parts of a tax report in a Syncfusion Word document, and converts a finished Word file to
' PDF through Microsoft Word automation. Each detail routine queries data for the current assessee
' from the shared BriteRexMain state. It then either fills a named template table or deletes that
' table when no rows come back. Tables are found by the position of their name in
' STTableCollection, so that list must follow the order of the section's tables. Removing a table
' therefore also removes its name, which keeps later lookups aligned. The arrears routine also
' extends the class's shared ComputationTable.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Windows.Forms
Imports ElvaTec
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion_Office = Microsoft.Office.Interop

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Drives an installed copy of Word through COM: it opens wordDocPath, saves it as PDF to
    ''' pdfOutputPath, then closes the document and quits Word. Any exception is shown through
    ''' BriteRexMain.ShowErrorMessage rather than rethrown, so the caller cannot tell from the call
    ''' whether the PDF was written.
    ''' </summary>
    Private Shared Sub ConvertWordToPDF(ByVal wordDocPath As String, ByVal pdfOutputPath As String)

        Try
            ' Create Word Application object
            Dim wordApp As New Microsoft.Office.Interop.Word.Application()
            ' Stops the automation instance from showing a window while it works.
            wordApp.Visible = False ' Make Word app invisible

            ' Open the Word document
            Dim doc As Microsoft.Office.Interop.Word.Document = wordApp.Documents.Open(wordDocPath)

            ' Save the document as PDF
            doc.SaveAs2(pdfOutputPath, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatPDF)

            ' Close the document and quit the application
            doc.Close()
            wordApp.Quit()

        Catch ex As Exception
            BriteRexMain.ShowErrorMessage("An error occurred: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the MAT/AMT credit table from TaxCredit115JAACreditLapsed rows for the current
    ''' assessee and assessment year, ordered by RowID. When there are no such rows, it removes the
    ''' table instead.
    ''' </summary>
    Private Shared Sub MATCDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim i As Short = 0
        Dim SelfEmp As String = ""
        BriteRexMain.StrSql = "Select * from TaxCredit115JAACreditLapsed where AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(BriteRexMain.strAY & "") & "' order by RowID"
        Dim dtMATC As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dtMATC.Rows.Count > 0 Then
            ' The three company statuses get the "MAT" heading; every other assessee status,
            ' including an empty one, gets "AMT".
            Select Case BriteRexMain.strAssesseeStatus
                Case "Public Company", "Private Company", "Foreign Company"
                    bookmarkNavigator.MoveToBookmark("MATC")
                    bookmarkNavigator.InsertText("MAT Credit Details").ApplyCharacterFormat(characterformat)
                Case Else
                    bookmarkNavigator.MoveToBookmark("MATC")
                    bookmarkNavigator.InsertText("AMT Credit Details").ApplyCharacterFormat(characterformat)
            End Select
            Dim i1 As Short = 0
            ' The table's index in section 0 is the position of its name in STTableCollection.
            Dim Table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("AMTMATCDetails"))
            ' The table is filled transposed: each pass writes one record into column i1, with its
            ' eleven fields going down rows 1 to 11. i1 is incremented before use, so the first
            ' record lands in column 1, and column 0 and row 0 are never written here.
            For J = 4 To dtMATC.Columns.Count
                i1 += 1
                Table(1, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("CreditAY").ToString)
                Table(2, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("BookProfit").ToString)
                Table(3, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("TaxableIncome").ToString)
                Table(4, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("TaxBookProfit").ToString)
                Table(5, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("TaxTaxableIncome").ToString)
                Table(6, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("AmountCredit").ToString)
                Table(7, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("CumulativeCredit").ToString)
                Table(8, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("Setoff").ToString)
                Table(9, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("TaxCreditLapsed").ToString)
                Table(10, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("CreditCarried").ToString)
                Table(11, i1).AddParagraph.AppendText(dtMATC.Rows(J).Item("TaxPayable").ToString)
            Next
        Else
            ' With no credit rows, the table is dropped from the body and its name removed from
            ' STTableCollection, so IndexOf still gives the right positions for the tables after
            ' it.
            Dim Table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("AMTMATCDetails"))
            document.Sections(0).Body.ChildEntities.Remove(Table)
            STTableCollection.Remove("AMTMATCDetails")
        End If
        ' The DataTable is disposed on both branches once its values have been copied into the
        ' document.
        dtMATC.Dispose()
    End Sub


    ''' <summary>
    ''' Fills the depreciation table from FinDepreciationSheet rows for the current assessee, or
    ''' removes the table when the query returns nothing. This query is keyed by financial year
    ''' rather than assessment year.
    ''' </summary>
    Private Shared Sub DepreciationDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))

        BriteRexMain.StrSql = "SELECT * FROM FinDepreciationSheet WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND FY = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(BriteRexMain.strFinancialYear & "") & "'"
        Dim dtDepreciation As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dtDepreciation.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("DetailsDepreciation")
            bookmarkNavigator.InsertText("Depreciation Details").ApplyCharacterFormat(characterformat)
            Dim deptable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Depreciation"))
            ' One row is added here and one more for each record except the last, so n records add
            ' exactly n rows. AddRow(True, True) copies the formatting of the last row and
            ' populates its cells.
            deptable.AddRow(True, True)
            Dim Counter As Short = 0
            For dc = 0 To dtDepreciation.Rows.Count - 1
                ' Data starts at row 2, so with 3 records the rows written are 2, 3 and 4. This
                ' relies on the template table already having rows 0 and 1.
                Counter = dc + 2
                If dc < dtDepreciation.Rows.Count - 1 Then
                    deptable.AddRow(True, True)
                End If
                deptable(Counter, 0).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("BlockOfAsset").ToString)
                deptable(Counter, 1).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("DepRate").ToString)
                deptable(Counter, 2).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("OpeningBal").ToString)
                deptable(Counter, 3).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("AddBef30Sep").ToString)
                deptable(Counter, 4).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("AddAft30Sep").ToString)
                deptable(Counter, 5).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("SaleBef30Sep").ToString)
                deptable(Counter, 6).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("SaleAft30Sep").ToString)
                deptable(Counter, 7).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("WDV").ToString)
                deptable(Counter, 8).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("NetDepreciation").ToString)
                deptable(Counter, 9).AddParagraph.AppendText(dtDepreciation.Rows(dc).Item("ClosingBal").ToString)
            Next

        Else
            ' Same removal as in the credit routine: the table and its name go together so
            ' STTableCollection indexes stay in step.
            Dim deptable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Depreciation"))
            document.Sections(0).Body.ChildEntities.Remove(deptable)
            STTableCollection.Remove("Depreciation")
        End If
        dtDepreciation.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the salary arrears table from SalArrears rows for the current assessee and assessment
    ''' year, ordered by PreviousYear. Unlike the other two routines, it inserts no bookmark
    ''' heading.
    ''' </summary>
    Private Shared Sub ArrearsDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))

        BriteRexMain.StrSql = "SELECT * FROM SalArrears WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(BriteRexMain.strAY & "") & "' order by PreviousYear"
        Dim dtIncomeArrears As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dtIncomeArrears.Rows.Count > 0 Then
            Dim ArrearTable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("ArrearsWorking"))
            ' Uses the same row-count scheme as the depreciation table: n records add n rows,
            ' written from row 2 onward.
            ArrearTable.AddRow(True, True)
            Dim Counter As Short = 0
            For Rrs = 0 To dtIncomeArrears.Rows.Count - 1
                Counter = Rrs + 2
                If Rrs < dtIncomeArrears.Rows.Count - 1 Then
                    ArrearTable.AddRow(True, True)
                End If
                ArrearTable(Counter, 0).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("PreviousYear").ToString)
                ArrearTable(Counter, 1).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("AssmentYear").ToString)
                ArrearTable(Counter, 2).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("TaxableIncome").ToString)
                ArrearTable(Counter, 3).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("Arrears").ToString)
                ArrearTable(Counter, 4).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("TotalIncome").ToString)
                ArrearTable(Counter, 5).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("Rebate").ToString)
                ArrearTable(Counter, 6).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("TaxColEAftRebate").ToString)
                ArrearTable(Counter, 7).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("TaxColCAftRebate").ToString)
                ArrearTable(Counter, 8).AddParagraph.AppendText(dtIncomeArrears.Rows(Rrs).Item("TotalArrears").ToString)

            Next

            ' The section 89 relief block is appended to the shared ComputationTable only when
            ' arrears exist. It consists of an added row, a caption row written through
            ' AddRowWithData, and then the rows written by frmTaxDetail.WordSTIncomeRelief89.
            ComputationTable.AddRow(True, True)
            AddRowWithData(ComputationTable, "Calculation of Tax Relief U/S 89 (ARREARS OR ADVANCE SALARY):", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
            frmTaxDetail.WordSTIncomeRelief89(ComputationTable)
        Else
            ' Without arrears, neither the working table nor the relief block appears in the
            ' report.
            Dim ArrearTable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("ArrearsWorking"))
            document.Sections(0).Body.ChildEntities.Remove(ArrearTable)
            STTableCollection.Remove("ArrearsWorking")
        End If
        dtIncomeArrears.Dispose()
    End Sub

End Class
