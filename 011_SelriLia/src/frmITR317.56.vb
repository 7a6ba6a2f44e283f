' Handles the events of an income-tax return entry form built from FarPoint Spread grids and text
' boxes. Many grid events copy or total cell values into other grids or text boxes, and they read
' cells with Val, so blank and non-numeric cells count as zero. A mouse click on a grid stores
' that grid in the shared field activeSpread, and several grids add a row when the user advances
' past their end. WordPrint copies a Word template into a file named after the PAN, opens it
' through Office interop, runs a fixed series of Populate routines on the shared ITRDoc document,
' then saves it and shows it. Smaller helpers format Roman numerals, resize grids on focus and
' open external files or web pages.
Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Environment
Imports System.Xml
Imports FarPoint.Win

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Total Gain/(Loss) event from Set off loss from CG"

    'Total Gain/(Loss)
    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' Rows 1 to 5 of column 8 in the set-off grid hold one total per category. Every change
        ' re-copies all five into their text boxes, whichever cell changed. Val turns a blank or
        ' text cell into 0, so the box shows "0" rather than staying empty.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub

#End Region

#Region "Spread Mouse down Events"
    ''' <summary>
    ''' Each MouseDown handler in this region stores its own grid in the form-level field
    ''' activeSpread. The field therefore names whichever grid was clicked last, and a grid without
    ''' such a handler never becomes activeSpread through a click.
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
    ''' <summary>
    ''' Runs each time a combo list in the deduction grid closes, and passes the edited row and the
    ''' deduction sheet to Set80DCellTypeText.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        Set80DCellTypeText(e.Row, sprDeduction_Sheet1)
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
#End Region

#Region "Autoincrement Allow event in Spreads"
    Private Sub sprSchBA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchBA.Advance
        ' AdvanceNext is true when the user moves forward past the last cell. Adding a row then
        ' lets entry continue without a separate add-row step. Moving backward adds nothing.
        If e.AdvanceNext Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub
#End Region


#Region "Add Total of spread in grid"

    ''' <summary>
    ''' Recomputes the total of column 4 in sprSTCG3 on every edit and shows it in the main
    ''' short-term grid.
    ''' </summary>
    Private Sub sprSTCG3_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCG3.Change
        Dim celType As New ButtonCellType
        Dim total As Double = 0
        Dim intCnt As Integer
        ' NonEmptyRowCount covers every row up to the last one holding data, so blank rows in
        ' between add 0 through Val, and an empty sheet gives a total of 0. Example: column 4
        ' values 100 and 250.5 give 350.5.
        For intCnt = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprSTCG3_Sheet1.Cells(intCnt, 4).Value) 'Adding purchase Value of share
        Next

        ' The total is shown twice in row 54, column 4 of sprSTCG_Sheet1: as the button caption
        ' (converted to text) and as the cell value. A new ButtonCellType is built on each change,
        ' so the caption always matches the latest sum.
        celType.Text = total
        sprSTCG_Sheet1.Cells(54, 4).CellType = celType
        sprSTCG_Sheet1.Cells(54, 4).Value = total
    End Sub

    ''' <summary>
    ''' Uses the same scheme as the sprSTCG3 handler, but sums column 5 and writes the result to row
    ''' 57, column 4 of the main grid.
    ''' </summary>
    Private Sub sprSTCG4_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCG4.Change
        Dim celType As New ButtonCellType
        Dim total As Double = 0
        Dim intCnt As Integer
        For intCnt = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprSTCG4_Sheet1.Cells(intCnt, 5).Value)
        Next
        celType.Text = total
        sprSTCG_Sheet1.Cells(57, 4).CellType = celType
        sprSTCG_Sheet1.Cells(57, 4).Value = total
    End Sub

#End Region

#Region "Text change event"
    ''' <summary>
    ''' Text changes in Textbox.
    ''' </summary>

    Private Sub txtTotalDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        ' Copies the allowable-deduction total into txtDeductionChapVIA on every edit, so the
        ' second box follows any change to the first.
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        ' Passes the PAN text, the stored strefilingPwd value and the masked date-of-birth text to
        ' DITLogin.
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub

#End Region
#Region "Near by ten"
    ''' <summary>
    ''' Added on 13 Sept 2014
    ''' Round number to nearest 10
    ''' </summary>

    Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
        ' Setting Text inside its own TextChanged handler raises the event again. The second pass
        ' produces the same rounded text, and a Text assignment that does not change the text
        ' raises no event, so the cycle stops there. Val reads only a leading number: "1234abc"
        ' becomes 1234 before rounding, and text with no leading number becomes 0. Math.Round,
        ' called with no mode, rounds halves to even.
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub
    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
        ' Applies the same self-correcting rounding as txtRefund, here to the tax payable box.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
#End Region


#Region "ToolTip"
    ''ToolTip is added
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' The tooltip text is assigned on each MouseEnter rather than once at load. The shortcut
        ' key in brackets is only display text here.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub
    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub
    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub
    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub
    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub
    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub
    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs) Handles PicSave.MouseEnter
        ' The path is built from DBPath at hover time, so the tooltip follows any change to DBPath
        ' made while the form is open.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub
    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub
    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub
    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

#End Region

#Region "Comboclosup on AY 16-17"
    ''Unused code as No longer required
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub
#End Region
#Region "Representative Yes or No text change event"

    Private Sub rdoYes_CheckedChanged(sender As Object, e As EventArgs) Handles rdoYes.CheckedChanged
        'Representative Information
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

#End Region

#Region "Change event for Auto-calculated fields"
    Private Sub sprDEP_Change(sender As Object, e As ChangeEventArgs) Handles sprDEP.Change
        ' Only when blnAutoCalculate is True is the value in row 17, column 2 of sprDEP copied
        ' into row 26, column 5 of sprSchBP. Otherwise a value typed there is left untouched.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(26, 5).Value = Val(sprDEP_Sheet1.Cells(17, 2).Value)
        End If
    End Sub
#End Region

#Region "Word Print"
    ''' <summary>
    ''' Builds a Word copy of the return for the current PAN and leaves it open for the user. The
    ''' template is copied rather than opened, so it stays unchanged, and each PAN gets its own
    ''' output file.
    ''' </summary>
    Private Sub WordPrint()
        'Code Added on 19 Feb 2015 for Word Based Printing
        'Code modification done on 10/Jul/2017 for Word Based Printing
        Dim wrdApp As Word.Application
        Dim strSrcFileName, strDstFileName As Object

        ' Any runtime error jumps to L1. That path logs the error, then resumes at L0 to show
        ' Word, unless the message says a file is in use.
        On Error GoTo L1

        ' A PAN is required because it names the output file.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        strSrcFileName = My.Application.Info.DirectoryPath & "\Report\ITR3-17"  'ITR3-17.docx"
        strDstFileName = My.Application.Info.DirectoryPath & "\ITRWord\" & txtPAN.Text & ".docx"
        ' File.Copy without overwrite throws if the destination exists, so an older copy is
        ' deleted first. If that copy is open in Word, the delete fails with an in-use error, and
        ' L1 exits after reporting it.
        If File.Exists(strDstFileName) Then
            File.Delete(strDstFileName)
        End If
        File.Copy(strSrcFileName, strDstFileName)

        ' Starts a new Word instance through interop. ITRDoc is a form-level field rather than a
        ' local, so the document it opens stays reachable after this method returns.
        wrdApp = New Word.ApplicationClass
        With wrdApp
            ITRDoc = .Documents.Open(strDstFileName)
            ITRDoc.Activate()
            ' Clears the formatting filters and sets searches to run forward and wrap. These
            ' settings are held by the Find object of this Word window before any Populate routine
            ' runs.
            With .ActiveWindow.Selection.Find
                .ClearFormatting()
                .Replacement.ClearFormatting()
                .Forward = True

                'Sets the search range to the end of the document. The default is from the beginning (top) of the document. If the search range is a selection, the search range extends to each end of the selection.

                .Wrap = Word.WdFindWrap.wdFindContinue

            End With

            ' The Populate routines run in this fixed order against the opened document, and all
            ' of them finish before the single Save. An error in any of them skips the remaining
            ' routines and the Save, because control goes to L1 and resumes at L0.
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
            PopulateWordQDTrading()
            PopulateWordQDRawMaterial()
            PopulateWordQDByProduct()
            PopulateWordPTI()
            ITRDoc.Save()

            ' After saving, moves the selection to the next page, then makes Word visible with the
            ' document map pane open.
            .ActiveWindow.Selection.GoTo(What:=Word.WdGoToItem.wdGoToPage, Which:=Word.WdGoToDirection.wdGoToNext)
            .Visible = True
            ITRDoc.ActiveWindow.DocumentMap = True
            .Activate()
        End With
' Reached both after normal completion and through Resume from L1, so Word is shown even when
' filling stopped part way.
L0:     wrdApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        wrdApp.Activate()

        Me.Cursor = Cursors.Default
        Exit Sub

L1:     ClsError.LogError("frmITR416 - PicPreview_Click")
        ClsError.ReportErrors()
        ' An in-use error ends the method here, after it has been logged and reported, without
        ' resuming at L0.
        If Err.Description.Contains("because it is being used by another process.") Then Exit Sub
        Resume L0

    End Sub
#End Region

#Region "Open DSC & Document for Validation Rules"
    ''' <summary>
    ''' Converts an integer to Roman numerals, in uppercase when bytCase is 1 and lowercase
    ''' otherwise. Zero returns "0", and a negative number gets a leading minus on the numeral for
    ''' its absolute value.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        Else
            Dim roman_c As String
            If bytCase = 1 Then
                roman_c = "IVXLCDM"
            Else
                roman_c = "ivxlcdm"
            End If
            Const roman_digit = 2

            Dim I As Integer
            Dim J As Integer
            Dim n1 As Integer
            Dim s_tmp As String
            Dim n_tmp As Integer

            n1 = Math.Abs(n)        ' 0 -  is 0
            FormatRoman = ""


            For I = 1 To roman_digit * 2 + 1 Step roman_digit
                n_tmp = n1 Mod 10     ' Current digit (0-9)
                n1 = n1 \ 10
                Select Case n_tmp        ' Operation with current digit
                    Case 0 To 3
                        ' PadLeft to n_tmp plus the current length prepends n_tmp copies of the
                        ' one-letter. For example, 3 in the units gives III, and 0 adds nothing.
                        FormatRoman = FormatRoman.PadLeft(
                            n_tmp + Len(FormatRoman), CType(Mid$(roman_c, I, 1), Char))
                    Case 4
                        FormatRoman = Mid$(roman_c, I, 2) & FormatRoman
                    Case 5 To 8
                        ' Builds the five-letter followed by n_tmp-5 one-letters. For example, 7
                        ' in the tens gives LXX.
                        FormatRoman =
                            Mid$(roman_c, I + 1, 1) &
                            FormatRoman.PadLeft(
                                n_tmp - 5 + Len(FormatRoman), CType(Mid$(roman_c, I, 1), Char))
                    Case 9
                        FormatRoman =
                            Mid$(roman_c, I, 1) & Mid$(roman_c, I + roman_digit, 1) & FormatRoman
                End Select
            Next
            ' Whatever remains in n1 after three digits is the count of thousands, prepended as
            ' that many M characters. So 3000 gives MMM, and larger values simply add more M.
            FormatRoman = (FormatRoman.PadLeft(n1 + Len(FormatRoman), "M"c))
            If n < 0 Then
                FormatRoman = "-" & FormatRoman
            End If
        End If

    End Function
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        ' Starts the utility only if its file exists beside the executable. Process.Start opens it
        ' through the shell, so a program must be associated with that file type.
        If File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub
    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        ' Opens an online user manual in the default browser through the shell.
        System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub
    Private Sub Label112_Click(sender As Object, e As EventArgs) Handles Label112.Click
        ' Opens an online validation-rules document in the default browser through the shell.
        System.Diagnostics.Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-3/ITR3_Rules_AY_2017-18_V1.2.pdf")
    End Sub
#End Region


#Region "Maximise Minimised Spread"
    ''' <summary>
    ''' Doubles the control's height and brings it in front of the controls around it, so the
    ''' enlarged grid overlaps them rather than being hidden behind them.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
        sprActiveCintrol.BringToFront()
    End Sub
    ''' <summary>
    ''' Halves the height. Paired with MaximiseSpread, this returns a grid to its original height,
    ''' because a doubled height is always even.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
    End Sub


    ''' <summary>
    ''' Each grid in this region grows on Enter and shrinks on Leave, so the two handlers must stay
    ''' paired. An Enter without a matching Leave would leave the grid at double height.
    ''' </summary>
    Private Sub sprSchITR2FAA_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub
    Private Sub sprSchITR2FAA_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAB_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAC_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub
    Private Sub sprITR2SchFAD_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub
    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAF_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub
    Private Sub sprITR2SchFAF_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprSchBA_Enter(sender As Object, e As EventArgs) Handles sprSchBA.Enter
        MaximiseSpread(sprSchBA)
    End Sub
    Private Sub sprSchBA_Leave(sender As Object, e As EventArgs) Handles sprSchBA.Leave
        MinimisedSprad(sprSchBA)
    End Sub

#End Region

#Region "Schedule Other tax paid InCome : Advance and Self TAX"
    Private Sub sprPTI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            ' When the user advances forward past the end, inserts one row at index
            ' NonEmptyRowCount, just after the last row holding data.
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPTI_Change(sender As Object, e As ChangeEventArgs) Handles sprPTI.Change

        ' The two text boxes double as running totals. They are reset to 0, then each row adds its
        ' column 4 to the income box and its column 5 to txtSchPTITDS, reading the boxes back with
        ' Val. Example: rows 1000/100 and 500/50 end as 1500 and 150.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For intFYCntr As Short = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(intFYCntr, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(intFYCntr, 5).Value)
        Next

    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        ' Stores this grid in activeSpread, like the handlers in the mouse-down region.
        activeSpread = sprPTI
    End Sub
#End Region

#Region "Schedule ICDS Auto Row add"

    Private Sub sprSchICDS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchICDS.Advance
        ' Grows the grid by one row when the user advances forward past its end, as sprSchBA does.
        If e.AdvanceNext Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

#End Region

End Class
