' Event handlers for an income-tax return entry form built from FarPoint Spread grids, text boxes
' and picture buttons. Each MouseDown handler records the clicked grid in the shared activeSpread
' field, so other form code can act on the grid last clicked. Change and TextChanged handlers
' copy, total or round values between grids and text boxes as the user types. PopulateWordPrint
' copies a Word template named after the PAN, opens it through Office interop, then runs a fixed
' sequence of PopulateWord routines before saving and showing it. The remaining handlers set
' tooltips, resize grids on focus and pass login details to a browser form, a Chrome automation
' driver or an external utility.
Imports System.IO

Partial Public Class frmITR4
    Inherits Form

    ''' <summary>
    ''' Re-reads column 8 of rows 1 to 5 into the five rate text boxes on every cell change,
    ''' whichever cell changed. Val turns a blank or non-numeric cell into 0, so an empty row shows
    ''' "0" rather than failing.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub
    ''' <summary>
    ''' Each MouseDown handler below stores its own grid in the shared activeSpread field. A grid
    ''' without such a handler never becomes the active one, so code that works on activeSpread
    ''' cannot target it.
    ''' </summary>
    Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub
    Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAuditSec_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub


    Private Sub sprBP1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1

    End Sub


    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    Private Sub sprCGDeduct_MouseDown(sender As Object, e As MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct

    End Sub
    Private Sub sprDeduct1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct31_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct31.MouseDown
        activeSpread = sprDeduct31
    End Sub

    Private Sub sprDeduct32_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct32.MouseDown
        activeSpread = sprDeduct32
    End Sub

    Private Sub sprDeduct4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct4.MouseDown
        activeSpread = sprDeduct4

    End Sub


    Private Sub sprDeduct51_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct51.MouseDown
        activeSpread = sprDeduct51
    End Sub


    Private Sub sprDeduct52_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct52.MouseDown
        activeSpread = sprDeduct52
    End Sub
    Private Sub sprDeduct6_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct6.MouseDown
        activeSpread = sprDeduct6

    End Sub

    Private Sub sprDeduct7_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub


    Private Sub sprDeduct8_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub
    Private Sub sprDeduct9_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct9.MouseDown
        activeSpread = sprDeduct9
    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprFinishedProduct_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub

    Private Sub sprGoodsTraded_MouseDown(sender As Object, e As MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub


    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub
    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR

    End Sub


    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub


    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub


    Private Sub sprMinorIncome_MouseDown(sender As Object, e As MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub


    Private Sub sprOS2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2

    End Sub
    Private Sub sprOSOther_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprPLDetails1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPLDetails1.MouseDown
        activeSpread = sprPLDetails1
    End Sub

    Private Sub sprPLDetails2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPLDetails2.MouseDown
        activeSpread = sprPLDetails2
    End Sub


    Private Sub sprPLDetails3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPLDetails3.MouseDown
        activeSpread = sprPLDetails3
    End Sub
    Private Sub sprPLDetails4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPLDetails4.MouseDown
        activeSpread = sprPLDetails4
    End Sub

    Private Sub sprRawmaterial_MouseDown(sender As Object, e As MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub


    Private Sub sprSalary_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprSch10A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub

    Private Sub sprSch10AA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprSchIFPartenerDetail_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
        activeSpread = sprSchIFPartenerDetail
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprSchUD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    Private Sub sprSTCG1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprSTCG3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub

    Private Sub sprSTCG4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub

    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub
    Private Sub sprTDS16_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS26QB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprTenantDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' When the grid raises Advance in the forward direction, one row is appended so entry can
    ''' continue below the last row. Advancing backwards adds nothing.
    ''' </summary>
    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 4 over rows 0 to NonEmptyRowCount - 1, with Val counting blank cells as 0, and
    ''' writes the total into row 53, column 4 of the sprSTCG sheet. For example, cells 1000, blank
    ''' and 250 give 1250. A new button cell type is created on each change so that its caption
    ''' shows the current total.
    ''' </summary>
    Private Sub sprSTCG3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim btn As FarPoint.Win.Spread.CellType.ButtonCellType
        btn = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim sngTotal As Double = 0
        For intRow = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            sngTotal = sngTotal + Val(sprSTCG3_Sheet1.Cells(intRow, 4).Value)
        Next

        btn.Text = sngTotal
        sprSTCG_Sheet1.Cells(53, 4).CellType = btn
        sprSTCG_Sheet1.Cells(53, 4).Value = sngTotal
    End Sub

    ''' <summary>
    ''' Same pattern as sprSTCG3_Change, but it totals column 5 and writes into row 57, column 4 of
    ''' the sprSTCG sheet.
    ''' </summary>
    Private Sub sprSTCG4_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim btn As FarPoint.Win.Spread.CellType.ButtonCellType
        btn = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim sngTotal As Double = 0
        For intRow = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            sngTotal = sngTotal + Val(sprSTCG4_Sheet1.Cells(intRow, 5).Value)
        Next

        btn.Text = sngTotal
        sprSTCG_Sheet1.Cells(57, 4).CellType = btn
        sprSTCG_Sheet1.Cells(57, 4).Value = sngTotal
    End Sub

    ''' <summary>
    ''' Keeps the Chapter VI-A deduction box equal to the allowable total, so any change to the
    ''' total flows straight through.
    ''' </summary>
    Private Sub txtTotalDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    ''' <summary>
    ''' Hands the PAN, the stored e-filing password held in strefilingPwd and the date of birth to
    ''' DITLogin.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub
    ''' <summary>
    ''' Val keeps only the leading numeric part, so "12abc" becomes 12 before rounding. When
    ''' rounding changes the text, the assignment raises TextChanged again and this handler runs
    ''' once more on the rounded value.
    ''' </summary>
    Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub
    ''' <summary>
    ''' Same rounding rule as txtRefund_TextChanged, applied to the tax payable box.
    ''' </summary>
    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
    ''' <summary>
    ''' Each MouseEnter handler sets its button's tooltip, which names the function key for that
    ''' action.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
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
        ' DBPath is read each time the pointer enters, so the tooltip shows its value at hover
        ' time.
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

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    ''' <summary>
    ''' Enables the representative name, address and PAN inputs whenever this radio button's checked
    ''' state changes. Nothing in this handler disables them again.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(sender As Object, e As EventArgs) Handles rdoYes.CheckedChanged
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

    Private Sub sprDEP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        ' Copies row 17, column 2 of the sprDEP sheet into row 24, column 5 of the Sch BP sheet
        ' only while blnAutoCalculate is true. With it false, edits here do not reach Sch BP.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(24, 5).Value = Val(sprDEP_Sheet1.Cells(17, 2).Value)

        End If

    End Sub

    ''' <summary>
    ''' Builds a Word copy of the return: it copies the template to a file named after the PAN,
    ''' opens it in a new Word instance, sets up Find on the selection and runs every PopulateWord
    ''' routine in a fixed order. It then saves once and shows Word at the first section with the
    ''' document map on.
    ''' </summary>
    Private Sub PopulateWordPrint()
        Dim WordPath As Object
        Dim ITRTemplatePath As Object
        Dim WordApp As Microsoft.Office.Interop.Word.Application
        Dim vFind As Microsoft.Office.Interop.Word.Find

        ' Any runtime error jumps to L1, which logs and reports it, then resumes at L0 so the wait
        ' cursor is always restored.
        On Error GoTo L1
        ' The output file name is built from the PAN, so an empty PAN would give a file named only
        ' ".docx".
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor


        ' The template path has no extension. It is copied, not opened, so the template itself is
        ' never changed.
        ITRTemplatePath = Application.StartupPath & "\Report\ITR4-15"
        WordPath = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"


        ' File.Copy without an overwrite flag throws if the target exists, so an earlier output
        ' for the same PAN is deleted first.
        If File.Exists(WordPath) = True Then
            File.Delete(WordPath)
        End If
        File.Copy(ITRTemplatePath, WordPath)


        ' A fresh Word instance is started on every call. ITRDoc is not a local of this method,
        ' and the document it holds is the one filled and saved below.
        WordApp = New Microsoft.Office.Interop.Word.Application
        ITRDoc = WordApp.Documents.Open(WordPath, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()

        ' Find is set up once on the active selection: formatting is cleared, the search runs
        ' forward, and wdFindContinue lets a search started mid-document wrap back to the top.
        vFind = WordApp.ActiveWindow.Selection.Find
        vFind.ClearFormatting()
        vFind.Replacement.ClearFormatting()
        vFind.Forward = True
        vFind.Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue

        ' The fill routines run in this order against the same open document. If one raises an
        ' error, the rest and the Save are skipped through L1, leaving Word open with an unsaved,
        ' partly filled document.
        Call PopulateWordPL()
        Call PopulateWordBS()
        Call PopulateWordPI()
        Call PopulateWordOI()
        Call PopulateWordTI()
        Call PopulateWordTTI()
        Call PopulateWordBankSchedule()
        Call PopulateWordTDS()
        Call PopulateWordDepriciation()
        Call PopulateWordOS()

        Call PopulateWord5A()
        Call PopulateWordEI()
        Call PopulateWordSPI()
        Call PopulateWordSI()

        Call PopulateWord80GA()
        Call PopulateWord80GB()
        Call PopulateWord80GC()
        Call PopulateWord80GD()

        Call PopulateWordLossese()
        Call PopulateWordVIA()

        Call PopulateWordSchHP()
        Call PopulateWordSchBP()
        Call PopulateWordSalary()
        Call PopulateWordFA()
        Call PopulateWordTR()
        Call PopulateWordFSI()

        Call PopulateWordCG()
        Call PopulateWord80()
        Call PopulateWordAMT()
        Call PopulateWordIF()
        Call PopulateWordAL()


        'Trading
        Call PopulateWordQDTrading()
        'Raw Material
        Call PopulateWordQDRawMaterial()
        'ByProduct
        Call PopulateWordQDByProduct()

        ' The document is saved once, after all fill routines have finished.
        ITRDoc.Save()

        ' Moves the selection to the first section before Word is shown, so the user starts at the
        ' top of the return.
        ITRDoc.ActiveWindow.Selection.GoTo(What:=Microsoft.Office.Interop.Word.WdGoToItem.wdGoToSection, Which:=Microsoft.Office.Interop.Word.WdGoToDirection.wdGoToFirst)

        WordApp.Visible = True


        ITRDoc.ActiveWindow.DocumentMap = True
        WordApp.Activate()

' Both the normal path and the error path end here and restore the default cursor.
L0:     Me.Cursor = Cursors.Default
        Exit Sub
' Resume L0 clears the error state and continues at L0, so an error never reaches the caller.
L1:     ClsError.LogError("frmITR4 - PicPreview_Click")
        ClsError.ReportErrors()

        Resume L0
    End Sub

    ''' <summary>
    ''' Converts n to Roman numerals, in upper case when bytCase is 1 and lower case otherwise. Zero
    ''' returns "0", and a negative n gives "-" before the numeral of its absolute value. The ones,
    ''' tens and hundreds are built from the letter set, and any thousands are added as "M". For
    ''' example, 1994 gives "MCMXCIV".
    ''' </summary>
    Private Function FormatRoman(n As Integer, bytCase As Byte) As String


        Dim strTensUnits As String
        Dim strRomanNum As String
        Dim strRomanSet As String
        Dim i As Integer
        Dim intDigit As Integer
        Dim intNumber As Integer

        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If ' If no number, return "0".


        If bytCase = 1 Then
            strRomanSet = "IVXLCDM" ' Upper case roman numerals.
        Else
            strRomanSet = "ivxlcdm" ' Lower case roman numerals.
        End If

        strTensUnits = strRomanSet

        strRomanNum = ""
        ' Math.Abs overflows for Integer.MinValue, which makes the function throw on that value.
        intNumber = Math.Abs(n)
        ' With i = 1, 3 and 5, the unit, five and ten letters of each decimal place sit at
        ' positions i, i + 1 and i + 2 of the set. For example, at i = 3 they are X, L and C for
        ' the tens. Each digit's letters are put in front of what was built so far.
        For i = 1 To 5 Step 2
            intDigit = intNumber Mod 10 ' Get ones digit.
            intNumber = intNumber \ 10 ' Cut ones digit off.
            Select Case intDigit
                Case 0 To 3
                    ' PadLeft to intDigit + Len prepends intDigit copies of the unit letter. For
                    ' example, digit 3 at i = 1 gives "III", and digit 0 adds nothing.
                    strRomanNum = strRomanNum.PadLeft(intDigit + Len(strRomanNum), Mid$(strTensUnits, i, 1))
                Case 4
                    ' Digit 4 takes the unit and five letters together, for example "IV" at i = 1
                    ' or "XL" at i = 3.
                    strRomanNum = Mid$(strTensUnits, i, 2) & strRomanNum
                Case 5 To 8
                    ' Digits 5 to 8 prepend the five letter, then digit - 5 unit letters. For
                    ' example, 7 in the tens place becomes "LXX" in front of the ones.
                    strRomanNum = Mid$(strTensUnits, i + 1, 1) & strRomanNum.PadLeft(intDigit - 5 + Len(strRomanNum), Mid$(strTensUnits, i, 1))
                Case 9
                    ' Digit 9 is the unit letter followed by the next place's unit letter. For
                    ' example, 9 at i = 5 gives "CM".
                    strRomanNum = Mid$(strTensUnits, i, 1) & Mid$(strTensUnits, i + 2, 1) & strRomanNum
            End Select
        Next
        ' What is left after three places counts thousands, added as that many copies of "M"
        ' whatever bytCase is. For 1994, one "M" goes in front of "CMXCIV".
        strRomanNum = strRomanNum.PadLeft(intNumber + Len(strRomanNum), "M")

        If n < 0 Then
            FormatRoman = "-" + strRomanNum
        Else
            FormatRoman = strRomanNum
        End If
    End Function
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        ' Starts the utility through Process.Start only when the jar exists in the startup folder.
        ' Otherwise the click does nothing. Opening a .jar this way depends on the system's file
        ' association.
        If File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") = True Then
            Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        ' Opens a fixed online manual with Process.Start, which hands the address to the system's
        ' default handler.
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    Private Sub Label112_Click(sender As Object, e As EventArgs) Handles Label112.Click
        ' Opens the published validation rules document the same way as lblDSCUseManual_Click.
        Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-4/ITR4_Rules_AY_2015-16_V1.2.pdf")
    End Sub

    ''' <summary>
    ''' Doubles the grid's height and brings it in front of neighbouring controls. MinimisedSprad
    ''' halves it again, so each Enter must be matched by a Leave to return to the original size,
    ''' for example 150 to 300 and back to 150.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
        sprActiveCintrol.BringToFront()
    End Sub
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
    End Sub
    ''' <summary>
    ''' The Enter and Leave pairs below enlarge the foreign-asset grids and sprSchBA while they have
    ''' focus and shrink them when focus moves away.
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

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        ' Fills labels on the default instance of frmWebBrowser, so the values set here stay on
        ' that form until they are overwritten.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        ' The status decides the value passed in lblITR: "4" when the status is HUF and "5"
        ' otherwise.
        If cboStatus.Text = "HUF" Then
            frmWebBrowser.lblITR.Text = 4
        Else
            frmWebBrowser.lblITR.Text = 5
        End If

        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' lblAudited is set to 1 only when the Sec 44AB answer is "Yes". Otherwise it keeps
        ' whatever value it already had.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        ' Passes the PAN, the stored e-filing password, the date of birth and the form tag "ITR-4"
        ' to the Chrome login routine of a new DriverforAutomation.
        Dim O1 As New DriverforAutomation
        O1.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-4")
    End Sub
End Class
