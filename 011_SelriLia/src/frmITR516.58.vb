' Manages the ITR-5 form's return-type switching, its Word print-out, navigation from the error
' report and row insert/delete in its grids. When the form type changes, the handler builds the
' saved-data file paths from DBPath, the assessee number and the assessment year. It loads a
' matching saved XML file or asks whether to keep the current data. WordPrint copies a template
' into a per-PAN .docx, opens it in Word and runs each PopulateWord routine in turn before showing
' the result. Deleting a grid row re-runs that grid's change handler so that totals which depend
' on the grid are recomputed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While True, a form-type change only rebuilds the file paths and skips all loading, clearing
    ''' and prompting.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    Dim strAckNo As String
    Dim strAckDate As String

#Region "Word"
    ''' <summary>
    ''' Set by WordPrint to the opened copy of the template; the ExitPart block after the With block
    ''' uses it again.
    ''' </summary>
    Dim ITRDoc As Word.Document
#End Region

    ''' <summary>
    ''' The paths differ only by suffix. With DBPath "C:\Data", assessee 12 and AY "2016-17", the
    ''' base is "C:\Data\ITR\ITR-5 12 2016-17", and the revised, intimation and defective files add
    ''' "R", "I" and "D".
    ''' </summary>
    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "D"
        ' The paths are assigned before this check, so they stay current even when loading is
        ' suppressed.
        If blnLoadFormITR = True Then Exit Sub
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text

            ' Dir returns an empty string when no file matches, so a non-empty result means saved
            ' revised data exists and takes priority over the data on screen.
            If Dir(streReturnFileRevised, vbNormal) <> "" Then
                Call ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red


            Else
                ' Answering No wipes the form. Answering Yes keeps the fields as they are and only
                ' relabels their source.
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then

                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Receipt number and date come from strAckNo and strAckDate, which this handler only
            ' reads.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then

            txtOrgName.Focus()
            ' Unlike the other branches, this one sets no return code, and it fills receipt number
            ' and date only when no saved intimation file exists.
            If Dir(streReturnFileIntimation, vbNormal) <> "" Then
                Call ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
            End If

        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then

            If Dir(streReturnFileDefective, vbNormal) <> "" Then
                Call ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' Any other form type is copied straight into the return type. With no saved file, the
            ' label marks the data as coming from computation, and no prompt is shown.
            cboReturnType.Text = cboFormType.Text
            If Dir(streReturnFile, vbNormal) <> "" Then
                Call ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        ' Errors raised inside WordPrint are handled by WordPrint's own handler; this one covers
        ' the call itself and the cursor reset.
        On Error GoTo ErrPart
        WordPrint()
        Me.Cursor = System.Windows.Forms.Cursors.Default
ExitPart:
        Exit Sub
ErrPart:
        LogError("frmITR516 - PicPreview_Click")
        ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub WordPrint()
        On Error GoTo ErrPart
        Dim strReportPath As Object
        Dim strReportTo As Object
        Dim objWord As Word.Application

        ' A PAN is required because it names the output document.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The template is copied rather than opened directly, so filling it never alters the
        ' template. An existing output for the same PAN is deleted first because File.Copy fails
        ' when the target exists.
        strReportPath = Application.StartupPath & "\Report\ITR5-16"
        strReportTo = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"

        If System.IO.File.Exists(strReportTo) Then
            System.IO.File.Delete(strReportTo)
        End If
        System.IO.File.Copy(strReportPath, strReportTo)

        objWord = New Word.Application
        With objWord
            ITRDoc = .Documents.Open(strReportTo, ReadOnly:=False, Visible:=True)
            ITRDoc.Activate()

            .Options.CheckSpellingAsYouType = False
            .Options.CheckGrammarAsYouType = False
            ' Screen updating stays off while the PopulateWord routines run and is turned back on
            ' before saving.
            ITRDoc.Words.Application.ScreenUpdating = False
            ' The shared Find object of the active selection is reset to forward search with
            ' wrap-around and no formatting, so it carries no settings from earlier searches.
            Dim MyFind As Word.Find = objWord.ActiveWindow.Selection.Find
            MyFind.ClearFormatting()
            MyFind.Replacement.ClearFormatting()
            MyFind.Forward = True
            MyFind.Wrap = Word.WdFindWrap.wdFindContinue
            Call PopulateWordPI()
            Call PopulateWordTI()
            Call PopulateWordBS()
            Call PopulateWordPL()
            Call PopulateWordBP()
            Call PopulateWordDPM()
            Call PopulateWordDEP()
            Call PopulateWordHP()
            Call PopulateWordOI()
            Call PopulateWordQDRawMaterial()
            Call PopulateWordQDByProduct()
            Call PopulateWordQDTradingConc()
            Call PopulateWordCG()
            Call PopulateWordOS()
            Call PopulateWordAMT()
            Call PopulateWordEI()
            Call PopulateWordVIA()
            Call PopulateWordBankSchedule()
            Call PopulateWordTDS()
            Call PopulateWord80GA()
            Call PopulateWord80GB()
            Call PopulateWord80GC()
            Call PopulateWord80GD()
            Call PopulateWordLossese()
            Call PopulateWord80IA()
            Call PopulateWordSI()
            Call PopulateWordFSI()
            Call PopulateWordTR()
            Call PopulateWordFA()

            ITRDoc.Words.Application.ScreenUpdating = True
            ITRDoc.Save()
            ' Returning to the first section leaves the saved document showing from its top.
            ITRDoc.ActiveWindow.Selection.GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)
            .Visible = True
            ITRDoc.ActiveWindow.DocumentMap = True
            .Activate()
        End With

' Reached on success, and by Resume after most errors, so Word is shown with the document map even
' after a failure.
ExitPart:
        objWord.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        objWord.Activate()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrPart:
        LogError("frmITR516 - PicPreview_Click")
        ReportErrors()
        ' When the error text says the file is used by another process, the handler exits without
        ' the ExitPart steps, because Word may never have been started.
        If Err.Description.Contains("because it is being used by another process.") Then
            Exit Sub
        End If
        Resume ExitPart
    End Sub

    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.Click
        On Error GoTo ErrPart
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' WordPrint restores the cursor itself on its normal exit and sets it again here before
        ' frmPrint opens.
        Call WordPrint()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        frmPrint.Show()
ExitPart:
        Exit Sub
ErrPart:
        LogError("frmITR516 - PicPreview_Click")
        ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        ' Keeps the Chapter VI-A deduction field equal to the total allowable deduction on every
        ' edit.
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    Private Sub sprErrorReport_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprErrorReport.CellClick
        ' Error report rows carry navigation data in cell tags. Column 1 holds the name of the
        ' control and column 0 holds the tab to select. Rows with an empty column-1 tag do
        ' nothing.
        If sprErrorReport_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprErrorReport_Sheet1.Cells(e.Row, 0).Tag)
            ' The search is recursive, so controls nested inside tab pages and panels are found;
            ' only the first match gets focus.
            Dim CtlArray() As Control = Me.Controls.Find(CStr(sprErrorReport_Sheet1.Cells(e.Row, 1).Tag), True)
            If CtlArray.Length > 0 Then CtlArray(0).Focus()
        End If
    End Sub

    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        TPITRMod1.InsertRows(TPITRMod1.activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' Rows are never deleted from the house property grid.
        If activeSpread.Name = "sprHouseProperty" Then Exit Sub
        DeleteRows(TPITRMod1.activeSpread)
        ' After a deletion, the grid's change handler is called with Nothing arguments to
        ' recompute whatever depends on it. Grids not named here get no recalculation. The DTAA
        ' grid re-runs the sprOS2 handler.
        If activeSpread.Name = "sprCGDeduct" Then
            Call sprCGDeduct_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then
            Call sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDTAA" Then
            Call sprOS2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDeduction" Then
            Call sprDeduction_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GA" Then
            Call spr80GA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GB" Then
            Call spr80GB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GC" Then
            Call spr80GC_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GD" Then
            Call spr80GD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
            Call sprIncChargebleIT3_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprAdvanceTax" Then
            Call sprAdvanceTax_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16A" Then
            Call sprTDS16A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS26QB" Then
            Call sprTDS26QB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTCS" Then
            Call sprTCS_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprITR2SchdTR" Then
            Call sprITR2SchdTR_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then
            Call sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOS2" Then
            Call sprOS2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSchUD" Then
            Call sprSchUD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSch10A" Then
            Call sprSch10A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSch10AA" Then
            Call sprSch10AA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprMemberInfo" Then
            Call sprMemberInfo_Change(Nothing, Nothing)
        End If
    End Sub
End Class
