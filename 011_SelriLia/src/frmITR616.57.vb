' Windows Forms income-tax return screen whose toolbar handlers generate and check the return XML,
' import a saved XML, preview or print the return and build an acknowledgement, while spreadsheet
' and text-box events keep totals and linked cells in step. Edits on one schedule sheet are summed
' or copied into text boxes or other sheets, and some text-box TextChanged handlers pass those
' values on again, so a single cell edit can ripple across several schedules. The blnAutoCalculate
' flag decides whether profit and loss and depreciation figures are pushed into schedule BP. XML
' generation runs before the cross-schedule checks, which only warn and never stop the file from
' being produced.
Imports System.text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private Sub PicGenerateXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click

        ' Any runtime error jumps to ERR1, which logs it under this handler's name, reports it and
        ' resumes at EXIT1, so the user never sees an unhandled exception.
        On Error GoTo ERR1
        ' This is a string comparison, not a numeric one, so "2017-18" sorts below "2018-19" and
        ' leaves the method, while "2018-19" or any later year in the same format carries on.
        If txtAY.Text < "2018-19" Then
            MsgBox("Retun form in Old Format of AY 2017-18. New ITR form for AY 2018-19 is not yet Notified from DIT. Once it notified, will be updated in s/w. \", vbInformation + vbOKOnly)
            Exit Sub
        End If
        If LicenseType <> "P" Then
            MsgBox("Contact Contoso Softech to subscriber e-Return Support.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The flag is cleared before GenerateXML runs, so generation here is treated as separate
        ' from a save.
        blnSaveReturn = False
        GenerateXML("")
        ' The checks below run only after the XML has been generated and validated, and their
        ' findings are shown as warnings afterwards.
        CheckXMLFileForValidation(1)

        Dim strMsg As String = ""
        ' Account numbers of five characters or fewer are not looked up. Backslashes and single
        ' quotes are doubled before the number is placed in the query text.
        If Len(txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(txtBankAcNumber.Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intassesseeno.ToString & ")"
            ' A non-empty result names another assessee who has the same bank account stored
            ' against them.
            strMsg = Getsqlvalue(strsql, Nothing)
            If strMsg <> "" Then strMsg = "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strMsg.ToString & "' please check." & vbNewLine
        End If

        ' Compares the P and L receipts in row 26, column 5 with the sum of schedule BP rows 4, 5,
        ' 6, 7 and 13 in column 5. For example, receipts of 100000 against BP amounts totalling
        ' 120000 add a warning.
        If Val(sprPLAccount_Sheet1.Cells(26, 5).Value) < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value) Then
            strMsg = strMsg & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(26, 5).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5)" &
                " Rs.".ToString & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)).ToString & vbNewLine
        End If


        ' House-property income taken out in schedule BP row 4 must not be more than the total
        ' annual letable value.
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " &
                Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " &
                Val(txtTotalAnnualLetableValue.Text).ToString & vbNewLine
        End If
        ' Other-sources income taken out in schedule BP row 6 must not be more than the
        ' other-sources total.
        If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " &
                Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " &
                Val(txtTotalOtherSourcesIncome.Text).ToString & vbNewLine
        End If
        ' The test uses BP row 13, but the message text reports the value in BP row 12.
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) > Val(txtISchEITotal.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " &
                Val(sprSchBP_Sheet1.Cells(12, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " &
                Val(txtISchEITotal.Text).ToString & vbNewLine
        End If

        ' Every failed check has appended one line to strMsg, so the user sees all the warnings
        ' together in one critical message box.
        If strMsg <> "" Then MsgBox(strMsg, MsgBoxStyle.Critical)

EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR616 - PicGenerateXML_Click")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Preview and Print both call WordPrint, so they produce the same result.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo ERR1
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        WordPrint()
        Me.Cursor = System.Windows.Forms.Cursors.Default

EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR616 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

    Private Sub PicPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.Click

        On Error GoTo ERR1
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        WordPrint()
        Me.Cursor = System.Windows.Forms.Cursors.Default

EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR616 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' This handler has no On Error handling, so an exception raised by ClearForm or ImportFromXML
    ''' is not routed to ClsError.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dig As New System.Windows.Forms.OpenFileDialog()
        dig.DefaultExt = ".xml"
        dig.Filter = "XML File (*.xml)|*.xml"
        ' If the dialog is cancelled, the cursor is reset before leaving, because it was already
        ' set to the wait cursor.
        If dig.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The form is cleared first, so values already on screen do not mix with the imported
        ' ones.
        ClearForm()
        ImportFromXML(dig.FileName)
        lblFillFrom.Text = "Fill From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ToolTip1.SetToolTip(PicSave, "Save [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    ''' <summary>
    ''' When the user tabs past the last cell, the sheet grows by one row, so entry can continue
    ''' without a fixed row limit.
    ''' </summary>
    Private Sub sprDeduction_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every deduction total from scratch on each edit. Column 0 holds the section code,
    ''' column 1 the amount claimed and column 2 the amount allowable.
    ''' </summary>
    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change

        ' Blank text reads as 0 through Val, so the first addition starts from zero.
        txtDeductVIAI.Text = ""
        txtDeductVIAII.Text = ""
        txtTotalDeduction.Text = 0
        txtTotalDedcuctionAllowable.Text = 0
        For I As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(I, 0).Text.Trim
                Case "80G", "80GGC", "80GGA", "80GGB"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80LA", "80JJAA"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(I, 2).Value)
            End Select
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(I, 1).Value
            txtTotalDedcuctionAllowable.Text = Val(txtTotalDedcuctionAllowable.Text) + sprDeduction_Sheet1.Cells(I, 2).Value
        Next

    End Sub

    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged

    End Sub

    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance

        If e.AdvanceNext = True Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If


    End Sub

    ''' <summary>
    ''' Column 1 holds the rate as a fraction, column 2 the income and column 3 the tax, which is
    ''' recalculated for every row on each edit.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change

        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For I As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Math.Round to 0 decimals rounds halves to the nearest even number, so 12.5 becomes
            ' 12. For example, income 100000 at a rate of 0.15 gives a tax of 15000.
            sprIncChargebleIT3_Sheet1.Cells(I, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(I, 2).Value * sprIncChargebleIT3_Sheet1.Cells(I, 1).Value, 0)
            ' Each change to these totals fires the TextChanged handlers below, which copy them
            ' into the special-income and special-rate tax boxes.
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(I, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(I, 3).Value
        Next

    End Sub

    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged

        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged

        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ''' <summary>
    ''' Sets the rate for a row when the user picks an income section from the column-0 combo.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp

        ' The rate is held as a whole-number percentage, and an unmatched section leaves it at 0.
        Dim dblIns As Integer

        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text = "" Then Exit Sub
        If e.Column = 0 Then
            Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Case "111A (STCG on shares where STT paid)"
                    dblIns = 15
                Case "115AD (STCG for FIIs on securities where STT not paid)"
                    dblIns = 30
                Case "112 proviso (LTCG on listed securities/ units without indexation)"
                    dblIns = 10
                Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                    dblIns = 10
                Case "115AC (LTCG for non-resident on bonds/GDR)"
                    dblIns = 10
                Case "115ACA (LTCG for an employee of specified company on GDR)"
                    dblIns = 10
                Case "115AD (LTCG for FIIs on securities)"
                    dblIns = 10
                Case "115E(b) - Income by way of long term capital gains"
                    dblIns = 10
                Case "112 (LTCG on others)"
                    dblIns = 20
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    dblIns = 30
                Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                    dblIns = 10
                Case Else
            End Select

            ' The percentage is stored as a fraction, so 15 becomes 0.15 for the tax calculation
            ' in the Change handler.
            sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = dblIns / 100
        End If

    End Sub

    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change

        txtLossesOfCrYear.Text = 0
        ' Adds up row 10 across columns 2 to 8 of the brought-forward losses sheet to give the
        ' current-year loss total.
        For I As Integer = 2 To 8
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, I).Value)
        Next

    End Sub

    Private Sub sprCGDeduct_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change

        txtTotalDeductClaim.Text = 0
        For I As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(I, 1).Value)
        Next

    End Sub

    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change

        ' Only a positive total of row 12, columns 2 to 4, is shown. A zero or negative sum is
        ' displayed as 0.
        If Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value)
        Else
            txtLossesOfCurrentYear.Text = 0
        End If

        ' Copies the last column of rows 1 to NonEmptyRowCount minus 2 into column 1 of the
        ' set-off sheet, one row higher. For example, row 1 goes to row 0, which skips this
        ' sheet's first row and its final non-empty row.
        For I As Integer = 1 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(I - 1, 1).Text = sprCurrYearSetoff_Sheet1.Cells(I, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next

        sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value)
        sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value)

    End Sub

    Private Sub sprDCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change

        ' The DCG row 17 amount feeds the short-term capital gains sheet at row 50, column 4.
        sprSTCG_Sheet1.Cells(50, 4).Value = Val(sprDCG_Sheet1.Cells(17, 2).Value)

    End Sub

    Private Sub sprDeduction35_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction35.Change

        ' Fills schedule BP row 40 from row 9, column 3, of the section 35 sheet.
        sprSchBP_Sheet1.Cells(40, 5).Value = Val(sprDeduction35_Sheet1.Cells(9, 3).Value)

    End Sub

    Private Sub sprDEP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        ' The depreciation total is copied to schedule BP row 24 only when automatic calculation
        ' is on, so with it off a manual BP entry is kept.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(24, 5).Value = Val(sprDEP_Sheet1.Cells(17, 2).Value)
        End If
    End Sub

    ''' <summary>
    ''' Edits on both the long-term and short-term sheets go through CalculateTotalCG.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' This handler also fires for sprMAT15, but it reads only sprMAT_Sheet1.
    ''' </summary>
    Private Sub sprMAT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMAT.Change, sprMAT15.Change

        txtDeemedncome115JB.Text = Val(sprMAT_Sheet1.Cells(29, 4).Value)
        txtdeemedIncome.Text = Val(sprMAT_Sheet1.Cells(30, 4).Value)

    End Sub

    Private Sub sprPLAccount_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        ' The P and L figure from row 123 goes to schedule BP row 22 only under automatic
        ' calculation. The MAT copy from row 127 below happens either way.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(123, 5).Value)
        End If
        sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(127, 5).Value)

    End Sub

    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change

        ' Sums row 11, columns 2 to 4, of the set-off sheet to give the brought-forward losses set
        ' off.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))

    End Sub

    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub


#End Region

End Class
