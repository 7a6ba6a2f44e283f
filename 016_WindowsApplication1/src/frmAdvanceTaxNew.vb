' Distributes capital-gain amounts across the rows of the capital-gain breakup grid, and opens the
' advance-tax report preview. CGInterHeadSetoff reads four amounts from row 0 of
' sprCapitalGainBreakUp_Sheet1. It spends each amount against the column-1 figures of fixed rows
' in a fixed order, writing each share back into the grid. TsbPreview_Click loads the StAdvTax
' Crystal report, hands it to PopulateData and shows it in frmReportPreview.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports BriteRex.API21

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Greedy set-off of four grid amounts against the availability in column 1 of given rows: each
    ''' row takes the smaller of its availability and what remains, and the remainder moves to the
    ''' next row. Rows whose column-1 value is zero or less are skipped, and their output cells are
    ''' left as they were.
    ''' </summary>
    Private Sub CGInterHeadSetoff()
        Dim DoCGTtoSet, CGTtoSetOffLTCG, CGTtoSetOffSTCG, DoLTCGtoSet, DoSTCGtoSet As Double
        Dim toSet As Double = 0.0
        DoLTCGtoSet = 0.0
        DoSTCGtoSet = 0.0
        CGTtoSetOffLTCG = 0.0
        CGTtoSetOffSTCG = 0.0
        toSet = 0.0
        ' Val turns a blank or non-numeric cell into 0, so an empty source cell skips its whole
        ' pass. Columns 2, 4, 5 and 6 of row 0 hold the amounts to place.
        DoLTCGtoSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 2).Value)
        DoSTCGtoSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 4).Value)
        CGTtoSetOffLTCG = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 5).Value)
        CGTtoSetOffSTCG = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 6).Value)
        ' The column-2 amount goes against rows 3, 5 and 4, in that order, and each share is
        ' written to column 2 of the row. For example, an amount of 1000 with availabilities of
        ' 600, 300 and 500 writes 600, then 300, then 100, leaving 0.
        If DoLTCGtoSet > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value) > 0 Then
                toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value)
                ' Using >= means a row whose availability exactly equals the remainder absorbs all
                ' of it and ends the chain.
                If toSet >= DoLTCGtoSet Then
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 2).Value = DoLTCGtoSet
                    DoLTCGtoSet = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 2).Value = toSet
                    DoLTCGtoSet = DoLTCGtoSet - toSet
                End If
            End If
            If DoLTCGtoSet > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                    toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
                    If toSet >= DoLTCGtoSet Then
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 2).Value = DoLTCGtoSet
                        DoLTCGtoSet = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 2).Value = toSet
                        DoLTCGtoSet = DoLTCGtoSet - toSet
                    End If
                End If
            End If
            If DoLTCGtoSet > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                    toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
                    If toSet >= DoLTCGtoSet Then
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = DoLTCGtoSet
                        DoLTCGtoSet = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = toSet
                        DoLTCGtoSet = DoLTCGtoSet - toSet
                    End If
                End If
            End If
        End If
        ' The column-4 amount follows the same pattern over rows 1, 5 and 4, writing into column
        ' 4. Column 1 is read again as it stands, because earlier passes write only to other
        ' columns.
        If DoSTCGtoSet > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value) > 0 Then
                toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value)
                If toSet >= DoSTCGtoSet Then
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = DoSTCGtoSet
                    DoSTCGtoSet = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = toSet
                    DoSTCGtoSet = DoSTCGtoSet - toSet
                End If
            End If
            If DoSTCGtoSet > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                    toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
                    If toSet >= DoSTCGtoSet Then
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = DoSTCGtoSet
                        DoSTCGtoSet = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = toSet
                        DoSTCGtoSet = DoSTCGtoSet - toSet
                    End If
                End If
            End If
            If DoSTCGtoSet > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                    toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
                    If toSet >= DoSTCGtoSet Then
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = DoSTCGtoSet
                        DoSTCGtoSet = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = toSet
                        DoSTCGtoSet = DoSTCGtoSet - toSet
                    End If
                End If
            End If
        End If

        ' The column-5 amount has only row 5 to go to, written in column 5. Any part larger than
        ' row 5's availability stays unplaced.
        If CGTtoSetOffLTCG > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
                If toSet >= CGTtoSetOffLTCG Then
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = CGTtoSetOffLTCG
                    CGTtoSetOffLTCG = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = toSet
                    CGTtoSetOffLTCG = CGTtoSetOffLTCG - toSet
                End If
            End If
        End If
        ' Likewise, the column-6 amount may only go to row 4, written in column 6.
        If CGTtoSetOffSTCG > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                toSet = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
                If toSet >= CGTtoSetOffSTCG Then
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 6).Value = CGTtoSetOffSTCG
                    CGTtoSetOffSTCG = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 6).Value = toSet
                    CGTtoSetOffSTCG = CGTtoSetOffSTCG - toSet
                End If
            End If
        End If

    End Sub

    Private Sub TsbPreview_Click(sender As Object, e As EventArgs) Handles TsbPreview.Click
        ' The wait cursor covers report loading and data population, and it is reset after the
        ' preview window is shown.
        Me.Cursor = Cursors.WaitCursor
        Dim ReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportClass
        ' The .rpt file is expected in a Report folder under the application's startup directory.
        ReportDocument.FileName = Application.StartupPath + "\Report\StAdvTax.rpt"
        ReportDocument.Load(Application.StartupPath + "\Report\StAdvTax.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        ' The report is populated after Load and before it is bound to the viewer, so the viewer
        ' receives the filled document.
        PopulateData(ReportDocument)
        ' This uses the default instance of frmReportPreview. Show is non-modal, so the click
        ' handler returns at once and restores the cursor.
        frmReportPreview.CrystalReportViewer1.ReportSource = ReportDocument
        frmReportPreview.Show()
        Me.Cursor = Cursors.Default
    End Sub
End Class
