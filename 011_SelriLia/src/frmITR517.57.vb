' Form logic for an ITR-5 return. Changing the form type rebuilds four saved-data paths and then,
' unless a load is in progress, imports the matching saved XML file or asks whether to keep the
' current data. The preview and print handlers both call WordPrint, which copies a Word template
' to a file named after the PAN and runs a fixed sequence of fill steps before showing Word. The
' row menu inserts or deletes rows in whichever grid is active. After a delete, it reruns that
' grid's change handler.
Option Strict Off
Option Explicit On
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While True, the form-type handler stops right after rebuilding the paths, so no import,
    ''' prompt or field change happens during that time.
    ''' </summary>
    Private blnLoadFormITR As Boolean
    Private streReturnFile As String
    Private streReturnFileRevised As String
    Private streReturnFileIntimation As String
    Private streReturnFileDefective As String
    ''' <summary>
    ''' These acknowledgement values are copied into the receipt number and return date boxes for
    ''' the revised, intimation and defective form types.
    ''' </summary>
    Private strAckNo As String
    Private strAckDate As String
    ''' <summary>
    ''' Held at form level so the open Word document outlives the call that opens it.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document

    ''' <summary>
    ''' Each special form type loads its own saved file if one exists. Otherwise the user is asked
    ''' whether to keep the data already on the form, and answering No clears it. The red or blue
    ''' label tells the user where the values came from.
    ''' </summary>
    Private Sub cboFormType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The paths are rebuilt before the load-flag check, so they match the current assessee and
        ' year even while loading.
        streReturnFile = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "D"
        If blnLoadFormITR = True Then Exit Sub
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text
            ' Dir with FileAttribute.Normal returns an empty string when the file is missing, so a
            ' non-empty result means saved data exists.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If
            End If
            ' Return code 17 is set after the import or clear step, so neither step can leave a
            ' different code in the box.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            txtOrgName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If
                ' In this branch the acknowledgement fields are filled only when no saved
                ' intimation file was found. The revised and defective branches fill them in both
                ' cases.
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
            End If
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If
            End If
            ' Defective returns get return code 18, set after the import or clear step, just as
            ' revised returns get 17.
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' Any other form type copies its text into the return type. With no saved file there
            ' is no prompt, and the label marks the values as coming from the computation.
            cboReturnType.Text = cboFormType.Text
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = System.Drawing.Color.Blue
            End If
        End If
    End Sub

    Private Sub PicPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicPreview.Click
        On Error GoTo ErrHandler
        WordPrint()
        Me.Cursor = Cursors.Default
ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmITR517 - PicPreview_Click")
        ClsError.ReportErrors()
        GoTo ExitHandler
    End Sub

    ''' <summary>
    ''' Needs a PAN, because the output file is named after it. It copies the ITR5-17 template to
    ''' ITRWord\&lt;PAN&gt;.docx and opens it in a new Word instance. Spelling checks, grammar
    ''' checks and screen updating are turned off while the fill steps run in order. It then saves,
    ''' goes to the first section and shows Word with the document map.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo ErrHandler
        ' An empty PAN returns here, before any file is touched or Word is started.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim StrSource As Object
        Dim StrTarget As Object
        StrSource = System.Windows.Forms.Application.StartupPath & "\Report\" & "ITR5-17"
        StrTarget = System.Windows.Forms.Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"
        ' File.Copy without overwrite throws if the target exists, so any earlier output for this
        ' PAN is deleted first.
        If IO.File.Exists(StrTarget) Then System.IO.File.Delete(StrTarget)
        System.IO.File.Copy(StrSource, StrTarget)

        Dim ITRApp As New Microsoft.Office.Interop.Word.Application
        ITRDoc = ITRApp.Documents.Open(StrTarget, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()
        ITRDoc.Words.Application.Options.CheckSpellingAsYouType = False
        ITRDoc.Words.Application.Options.CheckGrammarAsYouType = False
        ITRDoc.Words.Application.ScreenUpdating = False
        ' Presets the selection's Find object: search forward, wrap around the document, and clear
        ' both search and replacement formatting.
        With ITRApp.ActiveWindow.Selection.Find
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
        End With
        PopulateWordPI()
        PopulateWordTI()
        PopulateWordBS()
        PopulateWordPL()
        PopulateWordBP()
        PopulateWordDPM()
        PopulateWordDEP()
        PopulateWordSchHP()
        PopulateWordOI()
        PopulateWordQDRawMaterial()
        PopulateWordQDByProduct()
        PopulateWordQDTradingConc()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWordAMT()
        PopulateWordEI()
        PopulateWordVIA()
        PopulateWordBankSchedule()
        PopulateWordTDS()

        PopulateWord80GA()
        PopulateWord80GB()
        PopulateWord80GC()
        PopulateWord80GD()
        PopulateWordLossese()
        PopulateWord80IA()

        PopulateWordSI()
        PopulateWordFSI()
        PopulateWordTR()
        PopulateWordFA()

        ' Screen updating is turned back on before saving, undoing the change made before the fill
        ' steps.
        ITRDoc.Words.Application.ScreenUpdating = True
        ITRDoc.Save()
        ITRDoc.ActiveWindow.Selection.GoTo(What:=Microsoft.Office.Interop.Word.WdGoToItem.wdGoToSection, Which:=Microsoft.Office.Interop.Word.WdGoToDirection.wdGoToFirst)
        ITRApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        ITRApp.Activate()
' Both normal completion and most errors reach these lines, so Word is still shown after a failure
' in a fill step.
ExitHandler:
        ITRApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        ITRApp.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub
ErrHandler:
        ClsError.LogError("frmITR517 - PicPreview_Click")
        ClsError.ReportErrors()
        ' A file-in-use message comes from deleting or copying the .docx before Word is started.
        ' The handler exits directly so it skips the Word steps under ExitHandler.
        If Err.Description.Contains("because it is being used by another process.") Then
            Exit Sub
        End If
        GoTo ExitHandler
    End Sub

    ''' <summary>
    ''' Same as preview, but the print form is opened after the Word document is built.
    ''' </summary>
    Private Sub PicPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicPrint.Click
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
        frmPrint.Show()
ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmITR516 - PicPreview_Click")
        ClsError.ReportErrors()
        GoTo ExitHandler
    End Sub

    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        ' Keeps the Chapter VI-A deduction box equal to the total allowable deduction on every
        ' edit.
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    Private Sub sprErrorReport_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles sprErrorReport.CellClick
        ' Rows whose column 1 tag is empty are ignored. Otherwise the tab named by the column 0
        ' tag is selected.
        If sprErrorReport_Sheet1.Cells(eventArgs.Row, 1).Tag = "" Then Exit Sub
        TabControl1.SelectTab(sprErrorReport_Sheet1.Cells(eventArgs.Row, 0).Tag)
        Dim ctrl As New Control
        ctrl.Name = sprErrorReport_Sheet1.Cells(eventArgs.Row, 1).Tag
        ctrl.Focus()

    End Sub

    Private Sub mnuInsertRow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertRow.Click
        ' activeSpread decides which grid gets the new row.
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Rows in sprHouseProperty are never deleted here. For the other grids listed, the grid's
    ''' change handler is rerun after the delete, with Nothing for both arguments, so values derived
    ''' from that grid account for the removed row.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteRow.Click
        If activeSpread.Name = "sprHouseProperty" Then
            Exit Sub
        Else
            DeleteRows(activeSpread)
        End If
        If activeSpread.Name = "sprCGDeduct" Then
            sprCGDeduct_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then
            sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDTAA" Then
            sprOS2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDeduction" Then
            sprDeduction_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GA" Then
            spr80GA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GB" Then
            spr80GB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GC" Then
            spr80GC_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GD" Then
            spr80GD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
            sprIncChargebleIT3_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprAdvanceTax" Then
            sprAdvanceTax_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16A" Then
            sprTDS16A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS26QB" Then
            sprTDS26QB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTCS" Then
            sprTCS_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprITR2SchdTR" Then
            sprITR2SchdTR_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then
            sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOS2" Then
            sprOS2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSchUD" Then
            sprSchUD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSch10A" Then
            sprSch10A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSch10AA" Then
            sprSch10AA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprMemberInfo" Then
            sprMemberInfo_Change(Nothing, Nothing)
        End If
    End Sub

End Class
