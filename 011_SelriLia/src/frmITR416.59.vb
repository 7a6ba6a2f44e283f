' These handlers drive a tax-return entry form built from FarPoint spreadsheets and text boxes.
' They keep totals in text boxes and summary cells in step with the grids users edit, and they
' record the grid last pressed in the shared activeSpread field. They also show toolbar tooltips
' and open helper files or documents. WordPrint copies a template to a .docx named after the PAN,
' opens it through Word interop in the form-level ITRDoc field, runs a fixed chain of PopulateWord
' routines on it, then saves and shows it. Some grids double their height while focused and halve
' it on leaving, so their Enter and Leave events must stay paired.
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Office.Interop


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports SelriLia.clsXML
Imports SelriLia.Support.Classes
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any edit anywhere in this grid recopies column 8 of rows 1 to 5 into five text boxes,
    ''' whichever cell changed, so the boxes always mirror the current grid. Val reads the leading
    ''' numeric part of each value and gives 0 for a blank cell, so an empty row shows as 0 rather
    ''' than raising an error.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub
    ''' <summary>
    ''' Each MouseDown handler in this run stores its own grid in the form-level activeSpread field,
    ''' so the field always holds the grid the user pressed most recently. The value is simply
    ''' overwritten on each press; nothing in these handlers clears it when focus moves by keyboard.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub
    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAuditSec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    Private Sub sprBP1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub

    Private Sub sprBusinessActivity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    Private Sub sprCGDeduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
    End Sub

    Private Sub sprDeduct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub
    Private Sub sprDeduct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub
    Private Sub sprDeduct31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct31.MouseDown
        activeSpread = sprDeduct31
    End Sub
    Private Sub sprDeduct32_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct32.MouseDown
        activeSpread = sprDeduct32
    End Sub
    Private Sub sprDeduct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct4.MouseDown
        activeSpread = sprDeduct4
    End Sub
    Private Sub sprDeduct51_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct51.MouseDown
        activeSpread = sprDeduct51
    End Sub
    Private Sub sprDeduct52_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct52.MouseDown
        activeSpread = sprDeduct52
    End Sub
    Private Sub sprDeduct6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct6.MouseDown
        activeSpread = sprDeduct6
    End Sub
    Private Sub sprDeduct7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub
    Private Sub sprDeduct8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub
    Private Sub sprDeduct9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct9.MouseDown
        activeSpread = sprDeduct9
    End Sub
    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprFinishedProduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub

    Private Sub sprGoodsTraded_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    Private Sub sprHouseProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub
    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub
    Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub
    Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    Private Sub sprMinorIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprPLDetails1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails1.MouseDown
        activeSpread = sprPLDetails1
    End Sub

    Private Sub sprPLDetails2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails2.MouseDown
        activeSpread = sprPLDetails2
    End Sub

    Private Sub sprPLDetails3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails3.MouseDown
        activeSpread = sprPLDetails3
    End Sub

    Private Sub sprPLDetails4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails4.MouseDown
        activeSpread = sprPLDetails4
    End Sub

    Private Sub sprRawmaterial_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub

    Private Sub sprSalary_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprSch10A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub

    Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub
    Private Sub sprSchIFPartenerDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
        activeSpread = sprSchIFPartenerDetail
    End Sub
    Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub
    Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    Private Sub sprSTCG1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprSTCG3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub

    Private Sub sprSTCG4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub

    Private Sub sprTCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub
    Private Sub sprTDS16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS26QB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the last cell of the grid. When the move is forward,
    ''' RowCount grows by one so that entry carries on into a fresh blank row at the bottom. A
    ''' backward advance adds nothing.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the whole column 4 total on every change, so edited or cleared cells are
    ''' reflected at once. The total is pushed into row 54, column 4 of the main sprSTCG sheet. For
    ''' example, rows holding 1000 and 250.5 put 1250.5 there.
    ''' </summary>
    Private Sub sprSTCG3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim ButtonWrite10 As New ButtonCellType
        Dim Write10, Write10ACh6_18 As Double
        ' Assigning False to a Double stores 0, which is the starting value of the running sum.
        Write10ACh6_18 = False
        ' NonEmptyRowCount stops at the last row holding data. Blank rows above that point are
        ' still visited, and Val turns them into 0.
        For I As Integer = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1 Step 1
            Write10ACh6_18 = Write10ACh6_18 + Val(sprSTCG3_Sheet1.Cells(I, 4).Value)
        Next
        With ButtonWrite10
            .Text = Write10ACh6_18
        End With
        ' A new ButtonCellType replaces the target cell's type on each change so the total shows
        ' as the button caption. Value is set as well, so code reading the cell's Value sees the
        ' same number as the caption.
        sprSTCG_Sheet1.Cells(54, 4).CellType = ButtonWrite10
        sprSTCG_Sheet1.Cells(54, 4).Value = Write10ACh6_18
    End Sub

    ''' <summary>
    ''' Follows the sprSTCG3 pattern but sums column 5, not column 4, and writes the result to row
    ''' 57, column 4 of sprSTCG. For example, rows of 400 and 600 give 1000 in that cell.
    ''' </summary>
    Private Sub sprSTCG4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim ButtonWrite11 As New ButtonCellType
        Dim Write11, Write11ACh6_19 As Double
        Write11ACh6_19 = False
        For I As Integer = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1 Step 1
            Write11ACh6_19 = Write11ACh6_19 + Val(sprSTCG4_Sheet1.Cells(I, 5).Value)
        Next
        With ButtonWrite11
            .Text = Write11ACh6_19
        End With
        sprSTCG_Sheet1.Cells(57, 4).CellType = ButtonWrite11
        sprSTCG_Sheet1.Cells(57, 4).Value = Write11ACh6_19
    End Sub

    ''' <summary>
    ''' Each change to the allowable-deduction total is copied straight into txtDeductionChapVIA, so
    ''' the second box always carries the same text as the first.
    ''' </summary>
    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    ''' <summary>
    ''' Passes the PAN text box, the form-level strefilingPwd value and the masked date-of-birth
    ''' text, in that order, to DITLogin.
    ''' </summary>
    Private Sub PicUploadReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub

    ''' <summary>
    ''' Replaces the typed amount with the result of RoundNumberToNearest10 after Math.Round.
    ''' Math.Round on a Double rounds halves to even, so whatever that helper returns is shown as a
    ''' whole number. Because the handler assigns to its own Text, the new text raises this event
    ''' again.
    ''' </summary>
    Private Sub txtRefund_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged

        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub

    ''' <summary>
    ''' Uses the same rounding rule as the refund box. The assignment to Text likewise re-enters
    ''' this handler with the already-rounded value.
    ''' </summary>
    Private Sub txtTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged

        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub


    ''' <summary>
    ''' Each MouseEnter handler sets its button's tooltip just before it can appear. The bracketed
    ''' part of each text names the function key shown to the user for that action.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    ''' <summary>
    ''' The save tooltip is built at hover time from DBPath, so it shows whatever folder DBPath
    ''' holds at that moment, followed by the ITR subfolder.
    ''' </summary>
    Private Sub PicSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

    End Sub

    ''' <summary>
    ''' Any change to this radio button's checked state makes the representative name, address and
    ''' PAN inputs editable.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

    ''' <summary>
    ''' Only when blnAutoCalculate is True is cell (17, 2) of the depreciation grid copied into row
    ''' 24, column 5 of the business-profit schedule. With auto-calculation off, edits here leave
    ''' that schedule untouched.
    ''' </summary>
    Private Sub sprDEP_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(24, 5).Value = Val(sprDEP_Sheet1.Cells(17, 2).Value)
        End If
    End Sub

    ''' <summary>
    ''' Builds the Word copy of the return. It checks the PAN, copies the template to
    ''' ITRWord\&lt;PAN&gt;.docx, opens that copy in a new Word instance and fills it with the
    ''' PopulateWord routines. It then saves the copy, moves to the first section and shows Word
    ''' with the document map open.
    ''' </summary>
    Private Sub WordPrint()
        ' Any runtime error in the body jumps to L1, which logs it and then either ends the
        ' routine or resumes at L0.
        On Error GoTo L1

        ' The PAN is checked first because it forms the output file name; without it the routine
        ' stops before touching any file.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        ' The wait cursor set here is put back to Default at the end of the L0 block.
        Me.Cursor = Cursors.WaitCursor

        Dim ReportSourceFilePAth As Object
        ' The template path has no extension; the copy made from it is given the .docx name.
        ReportSourceFilePAth = Application.StartupPath & "\Report\ITR4-16"

        Dim FileDestinationPAthPAN As Object
        FileDestinationPAthPAN = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"

        ' Any earlier output for this PAN is deleted first, because FileSystem.CopyFile without
        ' the overwrite flag raises an error when the destination already exists.
        If FileIO.FileSystem.FileExists(FileDestinationPAthPAN) = True Then
            FileIO.FileSystem.DeleteFile(FileDestinationPAthPAN)
        End If


        ' Filling a copy keeps the template unchanged, so each run starts from the same blank
        ' document.
        FileIO.FileSystem.CopyFile(ReportSourceFilePAth, FileDestinationPAthPAN)

        Dim wordApp As Microsoft.Office.Interop.Word.Application
        Dim oFind As Word.Find

        ' Each call starts a separate Word instance and keeps the opened document in the
        ' form-level ITRDoc field, which the PopulateWord routines share.
        wordApp = New Microsoft.Office.Interop.Word.Application
        ITRDoc = wordApp.Documents.Open(FileName:=FileDestinationPAthPAN, ReadOnly:=False, Visible:=True)

        ITRDoc.Activate()

        ' The Find settings are applied once, before any Populate call. A search started from this
        ' selection therefore runs forward and wraps past the end of the document instead of
        ' stopping there.
        oFind = wordApp.ActiveWindow.Selection.Find
        oFind.ClearFormatting()
        oFind.Replacement.ClearFormatting()

        oFind.Forward = True
        oFind.Wrap = Word.WdFindWrap.wdFindContinue

        ' The Populate routines run one after another against the same open document, and only
        ' after all of them have finished is it saved.
        PopulateWordPL()
        PopulateWordBS()
        PopulateWordPI()
        PopulateWordOI()
        PopulateWordTI()
        PopulateWordTTI()
        PopulateWordBankSchedule()
        PopulateWordTDS()
        PopulateWordDepriciation()
        PopulateWordOS()
        PopulateWord5A()
        PopulateWordEI()
        PopulateWordSPI()
        PopulateWordSI()
        PopulateWord80GA()
        PopulateWord80GB()
        PopulateWord80GC()
        PopulateWord80GD()
        PopulateWordLossese()
        PopulateWordVIA()
        PopulateWordSchHP()
        PopulateWordSchBP()
        PopulateWordSalary()
        PopulateWordFA()
        PopulateWordTR()
        PopulateWordFSI()
        PopulateWordCG()
        PopulateWordICDS()
        PopulateWord80()
        PopulateWordAMT()
        PopulateWordIF()
        PopulateWordAL()
        PopulateWordQDTrading()
        PopulateWordQDRawMaterial()
        PopulateWordQDByProduct()
        PopulateWordPTI()

        ' Saving writes every replacement into the per-PAN copy, which was opened with ReadOnly
        ' set to False.
        ITRDoc.Save()

        Dim oWord As Word.Selection
        oWord = ITRDoc.ActiveWindow.Selection
        ' Moving the selection to the first section makes the document open at its start once Word
        ' is shown.
        oWord.GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)

        wordApp.Visible = True

        ITRDoc.ActiveWindow.DocumentMap = True
        wordApp.Activate()

' L0 is where Resume L0 brings control after a logged error. On a normal run these same three
' steps simply execute a second time before the cursor is restored.
L0:
        wordApp.Visible = True

        ITRDoc.ActiveWindow.DocumentMap = True
        wordApp.Activate()

        Me.Cursor = Cursors.Default
        Exit Sub

' Logs the error under the given label and reports it. If the message says the file is in use by
' another process, the routine ends here without resuming. Any other error resumes at L0 so that
' Word is still shown.
L1:
        Call ClsError.LogError("frmITR416 - PicPreview_Click")
        Call ClsError.ReportErrors()
        If Err.Description.Contains("because it is being used by another process.") Then
        Else
            Resume L0
        End If
    End Sub

    ''' <summary>
    ''' Converts n to Roman numerals, in upper case when bytCase is 1 and lower case for any other
    ''' value. Zero returns "0", and a negative number gets a leading "-". The loop handles units,
    ''' tens and hundreds in turn, with j = 1, 3 and 5 picking the symbol trios I-V-X, X-L-C and
    ''' C-D-M. Thousands are added last as repeated M. For example, 1994 gives IV, then XC, then CM,
    ''' and finally one M, making MCMXCIV.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim strRoman As String, strArray As String = ""
        Dim i As Integer, j As Integer, k As Integer

        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If

        If bytCase = 1 Then
            strRoman = "IVXLCDM"
        Else
            strRoman = "ivxlcdm"
        End If
        i = Math.Abs(n)
        For j = 1 To 5 Step 2
            ' k is the current decimal digit, and the integer division shifts i right one digit
            ' for the next pass.
            k = i Mod 10
            i = i \ 10
            Select Case k
                Case 0 To 3
                    ' For digits 0 to 3, k copies of the unit symbol are padded onto the left. A 0
                    ' digit adds nothing; for example, 3 in the tens place gives XXX.
                    strArray = strArray.PadLeft(k + Len(strArray), Mid(strRoman, j, 1))
                Case 4
                    ' 4 is written as the unit symbol followed by the five symbol, such as IV or
                    ' XL.
                    strArray = Mid(strRoman, j, 2) & strArray
                Case 5 To 8
                    ' For digits 5 to 8, the five symbol comes first, followed by k minus 5 unit
                    ' symbols. For example, 7 in the units place gives VII.
                    strArray = Mid(strRoman, j + 1, 1) & _
                                    strArray.PadLeft(k - 5 + Len(strArray), Mid(strRoman, j, 1))
                Case 9
                    ' 9 is written as the unit symbol followed by the next power's symbol, such as
                    ' IX or XC.
                    strArray = Mid(strRoman, j, 1) & Mid(strRoman, j + 2, 1) & strArray
            End Select
        Next
        ' Whatever is left in i after three digits is the thousands count, written as that many M
        ' characters. This is always upper case, even in lower-case mode; for example, 3000 gives
        ' MMM.
        strArray = strArray.PadLeft(i + Len(strArray), "M")
        If n < 0 Then
            strArray = "-" & strArray
        End If
        FormatRoman = strArray


    End Function

    ''' <summary>
    ''' Starts the utility jar next to the executable through its shell file association. When the
    ''' jar is missing, the click does nothing and shows no message.
    ''' </summary>
    Private Sub PicDSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicDSC.Click
        If File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") = True Then
            Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    ''' <summary>
    ''' Opens the DSC utility's user manual at its fixed address through the shell's default
    ''' handler.
    ''' </summary>
    Private Sub lblDSCUseManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDSCUseManual.Click
        Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    ''' <summary>
    ''' Opens the published ITR-4 validation rules document through the shell's default handler.
    ''' </summary>
    Private Sub Label112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label112.Click
        Diagnostics.Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-4/ITR4_Rules_AY_2015-16_V1.2.pdf")
    End Sub


    ''' <summary>
    ''' Doubles the control's height and brings it to the front so that the enlarged grid overlays
    ''' its neighbours instead of being hidden behind them.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
        sprActiveCintrol.BringToFront()
    End Sub
    ''' <summary>
    ''' Halves the height, undoing MaximiseSpread. Because the height was doubled first, it is
    ''' always even here; for example, 150 becomes 300 on enter and returns to 150 on leave. A Leave
    ''' without a matching Enter would shrink the grid below its designed size.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
    End Sub

    ''' <summary>
    ''' Each of these grids grows when it gains focus and shrinks back when it loses focus, through
    ''' the paired Enter and Leave handlers below.
    ''' </summary>
    Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub
    Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub
    Private Sub sprITR2SchFAE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub
    Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprSchBA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchBA.Enter
        MaximiseSpread(sprSchBA)
    End Sub

    Private Sub sprSchBA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchBA.Leave
        MinimisedSprad(sprSchBA)
    End Sub

    ''' <summary>
    ''' Inserts one row directly after the last filled row, rather than at the bottom of the sheet.
    ''' Any rows below that point are shifted down.
    ''' </summary>
    Private Sub sprPTI_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext = True Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Both totals are reset to 0 and rebuilt from every row on each change, with the text boxes
    ''' themselves acting as the running sums. For example, rows of (5000, 500) and (2000, 0) give
    ''' 7000 income and 500 TDS. The Short loop counter limits the count to 32767 rows.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For I As Short = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1 Step 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(I, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(I, 5).Value)
        Next I
    End Sub

    Private Sub sprPTI_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    ''' <summary>
    ''' The ICDS total starts from zero and adds column 1 of each visited row. Val treats blank or
    ''' non-numeric cells as 0.
    ''' </summary>
    Private Sub sprSchICDS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        txtSchICDSTotal.Text = 0
        For I As Short = 0 To sprSchICDS_Sheet1.NonEmptyRowCount Step 1
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(I, 1).Value)
        Next
    End Sub

    Private Sub sprSchICDS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub
End Class
