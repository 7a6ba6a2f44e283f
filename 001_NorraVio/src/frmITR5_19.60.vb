' Part of the ITR-5 return form. It keeps deduction totals in step with their grids, builds a Word
' copy of the return, and prints whichever spreadsheet the user last worked in. Each deduction
' grid's Change handler re-sums one amount column into its total textbox. Both the preview and
' print buttons call WordPrint. WordPrint copies a template to a file named after the PAN, opens
' it in a new Word instance, and runs the fill routines in a fixed order against the shared ITRDoc
' field. The menu handlers act on the shared activeSpread, so a sheet must be clicked before they
' can do anything.
Imports NorraVio.ClsCommon
Imports NorraVio.ClsGlobal
Imports NorraVio.TPITRMod1
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the total from scratch on every edit instead of adjusting it. The textbox is
    ''' cleared first, and Val("") is 0, so the first row adds to zero. If column 4 holds 100 and
    ''' 250, the text reads "100" and then "350". With no non-empty rows the loop never runs and the
    ''' box stays blank rather than showing 0.
    ''' </summary>
    Private Sub sprCGDeduction54D_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54D.Change
        txtTotalDeduction54D.Text = ""
        For i = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54D.Text = Val(txtTotalDeduction54D.Text) + Val(sprCGDeduction54D_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' Same running-sum pattern as the 54D grid, but the amount is taken from column 3 of this
    ''' grid.
    ''' </summary>
    Private Sub sprCGDeduction54EE_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EE.Change
        txtTotalDeduction54EE.Text = ""
        For i = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Same running-sum pattern, summing column 4. Val turns a blank or non-numeric cell into 0, so
    ''' such rows add nothing.
    ''' </summary>
    Private Sub sprCGDeduction54G_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54G.Change
        txtTotalDeduction54G.Text = ""
        For i = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54G.Text = Val(txtTotalDeduction54G.Text) + Val(sprCGDeduction54G_Sheet1.Cells(i, 4).Value)
        Next
    End Sub
    ''' <summary>
    ''' Same running-sum pattern, summing column 4 of the 54GA grid.
    ''' </summary>
    Private Sub sprCGDeduction54GA_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54GA.Change
        txtTotalDeduction54GA.Text = ""
        For i = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GA.Text = Val(txtTotalDeduction54GA.Text) + Val(sprCGDeduction54GA_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' All the document work happens in WordPrint. The cursor is reset here because WordPrint can
    ''' return early without resetting it.
    ''' </summary>
    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        On Error GoTo ErrorHandler
        WordPrint()
        Me.Cursor = Cursors.Default
ExitHandler:
        Exit Sub
ErrorHandler:
        Call ClsError.LogError("frmITR517 - PicPreview_Click")
        Call ClsError.ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Builds the Word version of the return. The template is copied to ITRWord\&lt;PAN&gt;.docx,
    ''' that copy is opened in a new Word instance, each schedule's fill routine runs, and the
    ''' document is saved and shown.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo ErrorHandler
        ' The PAN becomes the output file name, so nothing can be built without it.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Dim sTemplateToOpen As Object
        Dim sTargetToSaveAs As Object
        Me.Cursor = Cursors.WaitCursor
        sTemplateToOpen = Application.StartupPath & "\Report\ITR5-19"
        sTargetToSaveAs = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"

        ' File.Copy without an overwrite flag throws if the target exists, so any earlier output
        ' for this PAN is deleted first. If that file is still open in Word, this step fails with
        ' the "being used by another process" error handled below.
        If System.IO.File.Exists(sTargetToSaveAs) = True Then
            System.IO.File.Delete(sTargetToSaveAs)
        End If
        System.IO.File.Copy(sTemplateToOpen, sTargetToSaveAs)
        Dim oWord As New Word.Application
        With Me
            ' The twelfth positional argument is Visible and the third is ReadOnly, so the copy
            ' opens writable and visible.
            .ITRDoc = oWord.Documents.Open(sTargetToSaveAs, , False, , , , , , , , , True)
            .ITRDoc.Activate()
            ' Turning off live spelling and grammar checks and screen redraws keeps Word from
            ' working on every replacement made by the fill routines.
            .ITRDoc.Words.Application.Options.CheckSpellingAsYouType = False
            .ITRDoc.Words.Application.Options.CheckGrammarAsYouType = False
            .ITRDoc.Words.Application.ScreenUpdating = False
            Dim nd As Word.Find
            nd = oWord.ActiveWindow.Selection.Find
            nd.ClearFormatting()
            nd.Replacement.ClearFormatting()
            nd.Forward = True
            ' With wrap-continue, a search that reaches the end of the document carries on from
            ' the start.
            nd.Wrap = Word.WdFindWrap.wdFindContinue
            'replace data on word file
            PopulateWordPI()
            PopulateWordBS()
            PopulateWordPL()
            PopulateWordOI()
            PopulateWordQDTrading()
            PopulateWordQDRawMaterial()
            PopulateWordQDByProduct()
            PopulateWordSchHP()
            PopulateWordSchBP()
            PopulateWordDepriciation()
            PopulateWordCG()
            PopulateWordOS()
            PopulateWord_CYLA_SI_Losses()
            PopulateWordVIA_80_AMT()
            PopulateWord80IA()
            PopulateWord80G()
            PopulateWordTI_TTI_Bank_Var()
            PopulateWordTDS()
            PopulateWordFA()
            PopulateWordFSI_TR_ICD()

            ' Screen updating is turned back on before saving so the document displays normally
            ' when shown.
            .ITRDoc.Words.Application.ScreenUpdating = True
            .ITRDoc.Save()
            Dim myRange As Word.Selection
            myRange = Me.ITRDoc.ActiveWindow.Selection

            ' Moves the selection to the first section, so the document opens at the top with the
            ' document map beside it.
            myRange.GoTo(Word.WdGoToItem.wdGoToSection, Word.WdGoToDirection.wdGoToFirst)
            oWord.Visible = True
            .ITRDoc.ActiveWindow.DocumentMap = True
            oWord.Activate()
        End With
' Both success and handled errors (through Resume ExitHandler) arrive here. Errors are ignored
' because an early failure can leave oWord unset.
ExitHandler:
        On Error Resume Next
        oWord.Visible = True
        Me.ITRDoc.ActiveWindow.DocumentMap = True
        oWord.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        Call ClsError.LogError("frmITR517 - PicPreview_Click")
        Call ClsError.ReportErrors()
        ' A file-in-use failure ends the method straight after logging and skips the ExitHandler
        ' steps. The cursor is then reset by the button handler that called WordPrint.
        If Err.Description.Contains("because it is being used by another process.") Then
            Exit Sub
        End If
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Runs the same WordPrint as the preview button, so it builds and shows the Word document; it
    ''' doesn't send anything to a printer itself.
    ''' </summary>
    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
ExitHandler:
        Exit Sub
ErrorHandler:
        Call ClsError.LogError("frmITR5 - PicPreview_Click")
        Call ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub txtTotalDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeductionAllowable.TextChanged

    End Sub
    Private Sub sprErrorReport_CellClick(sender As Object, e As CellClickEventArgs) Handles sprValidation.CellClick
        ' Each validation row keeps the target tab in column 0's Tag and a control name in column
        ' 1's Tag. Rows without a control name do nothing on click.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim c As New Control
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            c.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Inserts into whichever spreadsheet was last recorded as active.
    ''' </summary>
    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        ' activeSpread is unset until a sheet has been clicked, and every branch below depends on
        ' it.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim rowHeade, colHeader As String
        ' In FarPoint print headers "/n" is a line break. The active control's Tag is added as the
        ' title line under the assessee name, assessment year and return type.
        rowHeade = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-5 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Sheets fall into two groups. List-type sheets print only when they have a non-empty row,
        ' and then colHeader stays unset. Sheets with a total textbox print only when Val of that
        ' total is above zero, and the total is passed as a right-aligned, bold, size-9 line. A
        ' sheet name not listed here prints nothing and shows no message.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprManagingCompany"
                If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprMemberInfo"
                If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprHouseProperty"
                If Val(txtHPTotal.Text) > 0 Then
                    ' With txtHPTotal "15000" the line becomes /fz"9"/fb1/rTotal: 15000. This is
                    ' the only branch that puts a space after the colon.
                    colHeader = "/fz""9""/fb1/rTotal: " & txtHPTotal.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If

            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            ' A zero, blank or negative advance-tax total skips printing altogether, even when the
            ' grid has rows.
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprTDS16A"
                If Val(txtTotalTDS2.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotalTDS2.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprTDS26QB"
                If Val(txtTotalTDS3.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotalTDS3.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprSch10AA"
                If Val(txtTotal10AA.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotal10AA.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    colHeader = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            ' From here on the sheets are list-type again, so they are printed by row count with
            ' no total line.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, rowHeade, colHeader)
                End If
        End Select
    End Sub
End Class
