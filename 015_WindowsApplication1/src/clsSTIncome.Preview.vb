Partial Public Class clsSTIncome

    ''' <summary>
    ''' Shows the statement (or one of its parts) in frmReportPreview: the StatementOfIncome report
    ''' over the rows that STIncome and the income heads saved in strReportTable for the assessee
    ''' and year, with the detail parts that the chosen statement prints.
    ''' </summary>
    Public Shared Sub PreveiwStatementOfIncome(ByVal Preview As PreviewStatement)
        Dim Report As New StatementOfIncome
        Dim dt As DataTable = GetTableParams("SELECT * FROM " & strReportTable & " WHERE AssesseeNo = @p0 AND AY = @p1", intAssesseeNo, strAY)
        If dt Is Nothing Then Exit Sub
        Report.SetDataSource(dt)
        Select Case Preview
            Case PreviewStatement.PreviewStatementOfIncome
                PreviewInterest234Details(Report)
                PreviewBankDetails(Report)
                PreviewStOfIncNoteDetails(Report)
                PreviewAdvanceTaxDetails(Report)
                PreviewSATaxDetails(Report)
                PreviewTDSDetails(Report)
                PreviewTCSDetails(Report)
                PreviewBusinessIncomeFromFIRM(Report)
            Case PreviewStatement.PreviewPartnerDetails
                PreviewPartnerDetails(Report)
            Case PreviewStatement.PreviewCYLA
                PreviewCYLADetails(Report)
            Case PreviewStatement.PreviewBFLA
                PreviewBFLADetails(Report)
            Case PreviewStatement.PreviewUnAbsorbedLosses
                PreviewUnabsorbedDepreciation(Report)
            Case PreviewStatement.PreviewArrears
                PreviewArrearsDetails(Report)
            Case PreviewStatement.PreviewCompensation
                PreviewCompensationDetails(Report)
        End Select
        ReportToPreview = Report
        frmReportPreview.CrystalReportViewer1.ReportSource = Report
        frmReportPreview.Show()
        frmReportPreview.BringToFront()
    End Sub

    ''' <summary>
    ''' The statement in PDF form (option PDFFormat): the Word statement of clsSTIncWord, which it
    ''' converts to PDF and opens.
    ''' </summary>
    Public Shared Sub PreveiwStatementOfIncomeWordToPDF(ByVal Preview As PreviewStatement)
        clsSTIncWord.PreveiwStatementOfIncomeWord()
    End Sub
End Class
