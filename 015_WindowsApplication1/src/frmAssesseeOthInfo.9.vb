' Exports whichever grid was last clicked, saves and reloads one schedule's figures and payment
' rows, keeps that schedule's derived text boxes in step, toggles a registration field, and builds
' a Word report from a template. The MouseDown handlers set the shared activeSpread that the
' export reads, and every query is keyed by intAssesseeNo and strAY through the shared StrSql
' field. loadschedule115TD fills the boxes and grid and then calls the Change handler. That
' handler sums grid column 4 into txt115TD_11, whose TextChanged runs the recalculation.
' btnSave115TD_Click writes everything back by deleting and reinserting.
Imports System.IO
Imports Syncfusion.DocIO.DLS
Imports FarPoint.Win.Spread

Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Suggests a file name from the active grid's name, and after the dialog returns OK writes
    ''' that grid's active sheet with SaveHtml to the chosen path plus ".xls". A grid whose name
    ''' matches no branch gets no suggested name and no file is written.
    ''' </summary>
    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        ' Any runtime error jumps to L1, including reading .Name while activeSpread is still
        ' Nothing because no grid has been clicked yet.
        On Error GoTo L1
        Dim sfg As New SaveFileDialog

        sfg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects the "All files (*.*)" entry rather than the xls
        ' filter.
        sfg.FilterIndex = 2
        sfg.RestoreDirectory = True

        ' Each suggested name is a short label, then " AY-", then strAY; for sprFSI that is "FSI
        ' AY-" followed by the assessment year text.
        If activeSpread.Name = "sprImmovableAsset" Then
            sfg.FileName = "Immovable Asset AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprAOPDetails" Then
            sfg.FileName = "AOPDetails AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprDirector" Then
            sfg.FileName = "Director AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprUnlisted" Then
            sfg.FileName = "Unlisted Shares AY-" + strAY.ToString

        ElseIf activeSpread.Name = "sprFSI" Then
            sfg.FileName = "FSI AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprTR" Then
            sfg.FileName = "TR AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFA" Then
            sfg.FileName = "FA AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFB" Then
            sfg.FileName = "FB AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFC" Then
            sfg.FileName = "FC AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFD" Then
            sfg.FileName = "FD AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFE" Then
            sfg.FileName = "FE AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFF" Then
            sfg.FileName = "FF AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFG" Then
            sfg.FileName = "FG AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFAA2" Then
            sfg.FileName = "FAA2 AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFAA3" Then
            sfg.FileName = "FAA3 AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprFAA4" Then
            sfg.FileName = "FAA4 AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprSchAL17" Then
            sfg.FileName = "Sch AL AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprPTI" Then
            sfg.FileName = "Sch PTI AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprSchICDS" Then
            sfg.FileName = "Sch ICDS AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprPortuguese" Then
            sfg.FileName = "Sch 5A AY-" + strAY.ToString
        ElseIf activeSpread.Name = "sprTPSAPaymentDetails" Then
            sfg.FileName = "Sch TPSA AY-" & strAY.ToString
        ElseIf activeSpread.Name = "spr115TDPaymentDetails" Then
            sfg.FileName = "Sch 115TD AY-" + strAY.ToString
        End If


        ' ".xls" is appended to whatever path the dialog returns. The branch must name the same
        ' grid field as activeSpread, because the sheet is read from the field, not from
        ' activeSpread itself.
        If sfg.ShowDialog() = DialogResult.OK Then
            If activeSpread.Name = "sprImmovableAsset" Then
                sprImmovableAsset.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprAOPDetails" Then
                sprAOPDetails.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprDirector" Then
                sprDirector.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprUnlisted" Then
                sprUnlisted.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFSI" Then
                sprFSI.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprTR" Then
                sprTR.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFA" Then
                sprFA.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFB" Then
                sprFB.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFC" Then
                sprFC.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFD" Then
                sprFD.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFE" Then
                sprFE.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFF" Then
                sprFF.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFG" Then
                sprFG.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFAA2" Then
                sprFAA2.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFAA3" Then
                sprFAA3.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprFAA4" Then
                sprFAA4.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprSchAL17" Then
                sprSchAL17.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprPTI" Then
                sprPTI.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprSchICDS" Then
                sprSchICDS.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprPortuguese" Then
                sprPortuguese.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "spr115TDPaymentDetails" Then
                spr115TDPaymentDetails.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            ElseIf activeSpread.Name = "sprTPSAPaymentDetails" Then
                sprTPSAPaymentDetails.ActiveSheet.SaveHtml(sfg.FileName + ".xls")
            End If

            ShowMessage("File Exported Successfully.")
        End If
L0:
        Exit Sub
' The error is logged under a fixed label, then reported; Resume L0 clears the error state and
' leaves through Exit Sub.
L1:
        ClsError.LogError("frmReportAssesseeInfo - btnExportReport_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Replaces the stored rows for this assessee and year: it deletes the header row and all
    ''' payment rows, then inserts one header row from the text boxes and one row per grid line.
    ''' There is no error handler, so database failures propagate to the caller.
    ''' </summary>
    Private Sub btnSave115TD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave115TD.Click
        StrSql = "delete from Schedule115TD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        ' After the delete this select should return no rows; the table is fetched only for its
        ' column layout, so that NewRow yields a row with the right columns.
        StrSql = "select * from Schedule115TD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        Dim dtrow As DataRow
        Dim dt As DataTable
        dt = Connect.GetTable(StrSql)
        dtrow = dt.NewRow
        dtrow("AssesseeNo") = intAssesseeNo.ToString
        dtrow("AY") = strAY
        ' Val keeps only the leading numeric part of the text, so "12abc" stores 12 and blank or
        ' non-numeric text stores 0.
        dtrow("AggregateFMV") = Val(txt115TD_1.Text)
        dtrow("LessTotLiable") = Val(txt115TD_2.Text)
        dtrow("AssetsNetValue") = Val(txt115TD_3.Text)
        dtrow("FMVSec10") = Val(txt115TD_4i.Text)
        dtrow("FMV12AB") = Val(txt115TD_4ii.Text)
        dtrow("FMV115TD") = Val(txt115TD_4iii.Text)
        dtrow("FMVTot") = Val(txt115TD_4iv.Text)
        dtrow("AssestLiable") = Val(txt115TD_5.Text)
        dtrow("AccretedIncome") = Val(txt115TD_6.Text)
        dtrow("AdditionalIncome") = Val(txt115TD_7.Text)
        dtrow("Interest115TE") = Val(txt115TD_8.Text)
        ' The date box is stored as raw text, without Val.
        dtrow("SpecifyDate115TD") = txt115TD_9.Text
        dtrow("AdditionalTAXandINT") = Val(txt115TD_10.Text)
        dtrow("PaidTAXandINT") = Val(txt115TD_11.Text)
        dtrow("NetPayable") = Val(txt115TD_12.Text)

        dt.Rows.Add(dtrow)
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "delete from Schedule115TDPaymentDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        StrSql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        dt = Connect.GetTable(StrSql)
        ' Rows 0 through NonEmptyRowCount-1 are copied. The counter is Int16, which limits the
        ' loop to 32767 rows.
        For i As Int16 = 0 To spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1
            dtrow = dt.NewRow
            dtrow("AssesseeNo") = intAssesseeNo.ToString
            dtrow("AY") = strAY
            dtrow("BSRCode") = spr115TDPaymentDetails_Sheet1.Cells(i, 0).Text
            dtrow("BankName") = spr115TDPaymentDetails_Sheet1.Cells(i, 1).Text
            dtrow("DateofDeposit") = spr115TDPaymentDetails_Sheet1.Cells(i, 2).Text
            dtrow("ChallanSrNo") = spr115TDPaymentDetails_Sheet1.Cells(i, 3).Text
            ' The amount is stored from the cell's Text, not passed through Val as the header
            ' amounts are.
            dtrow("paidAmount") = spr115TDPaymentDetails_Sheet1.Cells(i, 4).Text
            dt.Rows.Add(dtrow)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ShowMessage("Data Saved Successfully..")
    End Sub
    ''' <summary>
    ''' Loads the header fields from the first matching row only; when no row exists, the text boxes
    ''' keep whatever they already hold. It then copies each payment row into the grid.
    ''' </summary>
    Public Sub loadschedule115TD()
        Dim dt As DataTable = New DataTable
        Dim i As Integer


        'Load Schedule115TD

        StrSql = "select * from Schedule115TD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Val returns a Double that is converted back to text, so a null or blank column shows
            ' as "0".
            txt115TD_1.Text = Val(dt.Rows(0)("AggregateFMV").ToString)
            txt115TD_2.Text = Val(dt.Rows(0)("LessTotLiable").ToString)
            txt115TD_3.Text = Val(dt.Rows(0)("AssetsNetValue").ToString)
            txt115TD_4i.Text = Val(dt.Rows(0)("FMVSec10").ToString)
            txt115TD_4ii.Text = Val(dt.Rows(0)("FMV12AB").ToString)
            txt115TD_4iii.Text = Val(dt.Rows(0)("FMV115TD").ToString)
            txt115TD_4iv.Text = Val(dt.Rows(0)("FMVTot").ToString)
            txt115TD_5.Text = Val(dt.Rows(0)("AssestLiable").ToString)
            txt115TD_6.Text = Val(dt.Rows(0)("AccretedIncome").ToString)
            txt115TD_7.Text = Val(dt.Rows(0)("AdditionalIncome").ToString)
            txt115TD_8.Text = Val(dt.Rows(0)("Interest115TE").ToString)
            txt115TD_9.Text = dt.Rows(0)("SpecifyDate115TD").ToString
            txt115TD_10.Text = Val(dt.Rows(0)("AdditionalTAXandINT").ToString)
            txt115TD_11.Text = Val(dt.Rows(0)("PaidTAXandINT").ToString)
            txt115TD_12.Text = Val(dt.Rows(0)("NetPayable").ToString)
        End If

        'Load Schedule115TDPaymentDetails

        StrSql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt115TDPaymentDetails As DataTable = Connect.GetTable(StrSql)

        For i = 0 To dt115TDPaymentDetails.Rows.Count - 1
            ' This keeps at least one spare row after the loaded data. With RowCount 1 and two
            ' rows loaded: at i=0 RowCount becomes 2, at i=1 it becomes 3.
            If i >= spr115TDPaymentDetails_Sheet1.RowCount - 1 Then
                spr115TDPaymentDetails_Sheet1.RowCount += 1
            End If
            spr115TDPaymentDetails_Sheet1.Cells(i, 0).Text = dt115TDPaymentDetails.Rows(i)("BSRCode").ToString
            spr115TDPaymentDetails_Sheet1.Cells(i, 1).Text = dt115TDPaymentDetails.Rows(i)("BankName").ToString
            spr115TDPaymentDetails_Sheet1.Cells(i, 2).Text = dt115TDPaymentDetails.Rows(i)("DateofDeposit").ToString
            spr115TDPaymentDetails_Sheet1.Cells(i, 3).Text = dt115TDPaymentDetails.Rows(i)("ChallanSrNo").ToString
            ' The amount is set through Value as a number, so the Change handler's sum reads a
            ' numeric value.
            spr115TDPaymentDetails_Sheet1.Cells(i, 4).Value = Val(dt115TDPaymentDetails.Rows(i)("paidAmount").ToString)
        Next

        ' Called directly so txt115TD_11 is recomputed from the loaded rows; the handler never
        ' reads its Nothing arguments.
        spr115TDPaymentDetails_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' When the user moves forward past the last cell, the sheet grows by one row so entry can
    ''' continue.
    ''' </summary>
    Private Sub spr115TDPaymentDetails_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr115TDPaymentDetails.Advance
        If e.AdvanceNext Then
            spr115TDPaymentDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Records this grid as the one mnuExport_Click will export.
    ''' </summary>
    Private Sub spr115TDPaymentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr115TDPaymentDetails.MouseDown
        activeSpread = spr115TDPaymentDetails
    End Sub

    ''' <summary>
    ''' Totals column 4 into txt115TD_11, resetting it to 0 only when the sheet has data; with an
    ''' empty sheet the box keeps its old value. Each assignment fires TextChanged and reruns the
    ''' recalculation. For amounts 100 and 250 the box goes 0, 100, 350.
    ''' </summary>
    Private Sub spr115TDPaymentDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr115TDPaymentDetails.Change
        If spr115TDPaymentDetails_Sheet1.NonEmptyRowCount > 0 Then
            txt115TD_11.Text = 0
        End If
        For i As Int16 = 0 To spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1
            txt115TD_11.Text = Val(txt115TD_11.Text) + Val(spr115TDPaymentDetails_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the derived boxes 3, 4iv, 6, 10 and 12. None of these is in the Handles list, so
    ''' writing them does not retrigger this handler. Values typed straight into them are
    ''' overwritten on the next trigger.
    ''' </summary>
    Private Sub txt115TD_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt115TD_1.TextChanged, txt115TD_2.TextChanged, txt115TD_4i.TextChanged, txt115TD_4ii.TextChanged, txt115TD_4iii.TextChanged, txt115TD_5.TextChanged, txt115TD_7.TextChanged, txt115TD_8.TextChanged, txt115TD_11.TextChanged
        ' Clamped at zero: with 500 and 700 the difference is -200, so the box shows 0.
        txt115TD_3.Text = Val(txt115TD_1.Text) - Val(txt115TD_2.Text)
        If Val(txt115TD_3.Text) < 0 Then
            txt115TD_3.Text = 0
        End If

        txt115TD_4iv.Text = Val(txt115TD_4i.Text) + Val(txt115TD_4ii.Text) + Val(txt115TD_4iii.Text)

        ' This value is not clamped. With 3=1000, 4iv=300 and 5=50 it is 1000-(300-50)=750, and it
        ' can go negative.
        txt115TD_6.Text = Val(txt115TD_3.Text) - (Val(txt115TD_4iv.Text) - Val(txt115TD_5.Text))

        txt115TD_10.Text = Val(txt115TD_7.Text) + Val(txt115TD_8.Text)

        ' With 7=80 and 8=20, box 10 is 100; if box 11 is 150 the result is -50, which is shown as
        ' 0.
        txt115TD_12.Text = Val(txt115TD_10.Text) - Val(txt115TD_11.Text)
        If Val(txt115TD_12.Text) < 0 Then
            txt115TD_12.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The registration box is editable only when the text is exactly "Yes". Any other text,
    ''' including empty, makes it read-only without clearing what it already holds.
    ''' </summary>
    Private Sub cboMSMEFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMSMEFlag.SelectedIndexChanged
        If cboMSMEFlag.Text = "Yes" Then
            txtMSMERegistrationNo.ReadOnly = False
        Else
            txtMSMERegistrationNo.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Opens the ALReport template under Report as Docx and lets WordAL work on it through a
    ''' bookmark navigator. It saves the result under ITRWord as PAN + "ALReport AY " + strAY +
    ''' ".docx", then converts it or opens it. dtAssessee must hold at least one row for the PAN
    ''' lookup.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FilePath As String = Application.StartupPath & "\Report\ALReport"
        Dim document As WordDocument = New WordDocument(FilePath, Syncfusion.DocIO.FormatType.Docx)

        Dim bookmarkNavigatorAl As New BookmarksNavigator(document)

        Dim ALheaderFormat As New WCharacterFormat(document)
        Dim BodyformatAL As New WCharacterFormat(document)

        ' Both formats use 9-point Times New Roman and differ only in bold.
        ALheaderFormat.Bold = True
        ALheaderFormat.FontSize = 9
        ALheaderFormat.FontName = "Times New Roman"

        BodyformatAL.Bold = False
        BodyformatAL.FontSize = 9
        BodyformatAL.FontName = "Times New Roman"

        WordAL(bookmarkNavigatorAl, ALheaderFormat, document)

        document.Save("" & Application.StartupPath + "\ITRWord\" + dtAssessee.Rows(0)("PAN").ToString & "ALReport AY " & strAY.ToString & ".docx")

        If chkPdfAL.Checked Then
            ' The PDF branch passes the same path without the ".docx" extension.
            ConvertPDF("" & Application.StartupPath + "\ITRWord\" + dtAssessee.Rows(0)("PAN").ToString & "ALReport AY " & strAY.ToString & "")
        Else
            ' Process.Start opens the saved file with the application the shell associates with
            ' .docx.
            System.Diagnostics.Process.Start("" & Application.StartupPath + "\ITRWord\" + dtAssessee.Rows(0)("PAN").ToString() & "ALReport AY " & strAY.ToString & ".docx")
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
