' Distributes capital-gain set-off amounts across the rows of the capital gain break-up grid and
' opens the advance-tax statement in a Crystal Reports preview. The set-off routine reads
' everything from the sheet and writes its results back to the same sheet, keeping no state
' between calls. The preview handler chooses a report template and a matching populate routine
' from the assessment-year string, then hands the loaded report to the preview form.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Newtonsoft.Json

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

#Region "Procedure for capital gain"

    ''' <summary>
    ''' Reads four amounts from row 0 and absorbs each one against positive column-1 balances in
    ''' other rows, in a fixed order. The part a row absorbs is written into that row under the same
    ''' column the amount came from. Any remainder still left after the last row is held only in a
    ''' local variable and is dropped when the method ends.
    ''' </summary>
    Private Sub CGInterHeadSetoff()
        Dim dblInterH_M As Double
        Dim dblDepIH As Double
        Dim dblCashIH As Double
        Dim dblOtherIH As Double

        'INITIALIZING VARIABLES
        Dim dblSTCGDiff As Double = 0
        Dim dblERDiff As Double = 0
        Dim dblCashDiff As Double = 0
        Dim dblOtherDiff As Double = 0
        Dim dblMutualFundDiff As Double = 0
        Dim dblSecuritiesDiff As Double = 0

        dblInterH_M = 0
        dblDepIH = 0
        dblCashIH = 0
        dblOtherIH = 0


        ' Row 0, columns 2, 4, 5 and 6 supply the four amounts. Val reads the numeric start of
        ' each cell's text, so non-numeric text gives 0 and that head is skipped.
        dblInterH_M = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 2).Value) '  int h taxable in mainland
        dblDepIH = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 4).Value)
        dblOtherIH = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 5).Value)
        dblCashIH = Val(sprCapitalGainBreakUp_Sheet1.Cells(0, 6).Value)

        ' The column-2 amount goes to row 3, then row 5, then row 4. For example, with 150 here,
        ' 100 in row 3 and 80 in row 5: row 3 column 2 gets 100, the remainder is 50, row 5 column
        ' 2 gets 50, and row 4 is not touched.
        If dblInterH_M > 0 Then
            'VARIABLE ASSIGNMENT WITH STCCG BALANCE
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value) > 0 Then
                dblSTCGDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value)
                ' With >=, a balance equal to the amount absorbs all of it and leaves zero.
                If dblSTCGDiff >= dblInterH_M Then '111A_balanace > int_h ... STCC111A gain  stcg111 off becomes > 0
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 2).Value = dblInterH_M
                    dblInterH_M = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 2).Value = dblSTCGDiff
                    dblInterH_M = dblInterH_M - dblSTCGDiff

                End If
            End If
            ' Each later row is tried only while part of the amount remains, so rows after the one
            ' that clears it keep whatever they already held.
            If dblInterH_M > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                    dblMutualFundDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) 'OTHER THAN 111A BALANACE > intH
                    If dblMutualFundDiff >= dblInterH_M Then

                        sprCapitalGainBreakUp_Sheet1.Cells(5, 2).Value = dblInterH_M  'else intH-OTHERTHAn 111A
                        dblInterH_M = 0

                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 2).Value = dblMutualFundDiff  'OTHERTHAN 111A as reminant
                        dblInterH_M = dblInterH_M - dblMutualFundDiff

                    End If
                End If
            End If
            If dblInterH_M > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                    dblSecuritiesDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)  ' securities balance > int_h
                    If dblSecuritiesDiff >= dblInterH_M Then
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = dblInterH_M  ' securites as reminant
                        dblInterH_M = 0


                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = dblSecuritiesDiff  'securites balance as reminant
                        dblInterH_M = dblInterH_M - dblSecuritiesDiff

                    End If
                End If
            End If
        End If
        'ER
        If dblDepIH > 0 Then
            ' The column-4 amount goes to row 1, then row 5, then row 4, and the shares are
            ' written to column 4.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value) > 0 Then
                dblERDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value)
                If dblERDiff >= dblDepIH Then
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = dblDepIH
                    dblDepIH = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = dblERDiff
                    dblDepIH = dblDepIH - dblERDiff
                End If
            End If
            If dblDepIH > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                    ' Row 5's column-1 value is read again here. It does not reflect anything
                    ' already written into row 5 column 2, so each head is measured against the
                    ' same column-1 figure.
                    dblOtherDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
                    If dblOtherDiff >= dblDepIH Then
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = dblDepIH
                        dblDepIH = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = dblOtherDiff
                        dblDepIH = dblDepIH - dblOtherDiff
                    End If
                End If
            End If
            If dblDepIH > 0 Then
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                    dblSecuritiesDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
                    If dblSecuritiesDiff >= dblDepIH Then
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = dblDepIH
                        dblDepIH = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = dblSecuritiesDiff
                        dblDepIH = dblDepIH - dblSecuritiesDiff

                    End If
                End If
            End If
        End If
        ' The column-5 amount has only one target, row 5, and its share goes to row 5 column 5.
        If dblOtherIH > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value) > 0 Then
                dblOtherDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
                If dblOtherDiff >= dblOtherIH Then
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = dblOtherIH
                    dblOtherIH = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 5).Value = dblOtherDiff
                    dblOtherIH = dblOtherIH - dblOtherDiff
                End If
            End If
        End If
        ' The column-6 amount has only one target, row 4, and its share goes to row 4 column 6.
        If dblCashIH > 0 Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value) > 0 Then
                dblCashDiff = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
                If dblCashDiff >= dblCashIH Then
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 6).Value = dblCashIH
                    dblCashIH = 0
                Else
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 6).Value = dblCashDiff
                    dblCashIH = dblCashIH - dblCashDiff
                End If
            End If
        End If
    End Sub

#End Region

#Region "Preview"
    ''' <summary>
    ''' Builds the report and opens the preview while showing a wait cursor. The cursor is reset
    ''' only after the preview form has been shown.
    ''' </summary>
    Private Sub TsbPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass

        rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportClass

        ' This is a string comparison, so it holds only for year labels in the same "YYYY-YY"
        ' form. For example, "2024-25" sorts below "2025-26" at the fourth character, '4' versus
        ' '5', and takes the older template.
        If (strAY >= "2025-26") Then
            rptDoc.FileName = System.Windows.Forms.Application.StartupPath & "\Report\StAdvTaxFromAY2025.rpt"
            rptDoc.Load(Application.StartupPath & "\Report\StAdvTaxFromAY2025.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            ' Each template is paired with its own populate routine, which fills the loaded report
            ' before it is displayed.
            PopulateDataFromAY2025(rptDoc)
        Else
            rptDoc.FileName = System.Windows.Forms.Application.StartupPath & "\Report\StAdvTax.rpt"
            rptDoc.Load(Application.StartupPath & "\Report\StAdvTax.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            PopulateData(rptDoc)
        End If
        ' Show opens the preview non-modally, so the cursor is restored as soon as the form
        ' appears, not when it closes.
        frmReportPreview.CrystalReportViewer1.ReportSource = rptDoc
        frmReportPreview.Show()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
