' Runs the ITR-U entry form as a chain of recalculations, where setting one box's Text fires the
' next box's TextChanged handler. Five head incomes sum into a total, and payment-grid rows sum
' into the 140B amount. The refund and payable boxes feed ClalationSN9, whose results drive the
' additional-liability, net-payable and tax-due boxes in that order. The shared activeSpread
' field, set on grid mouse-down, tells the delete-row menu which grid to act on. Other handlers
' delete the saved records, fill figures from the computation, seed a challan form and write an
' acknowledgement Word file from a bookmarked template.
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grows the grid by one row when the user advances forward past a cell, so keyboard entry can
    ''' continue below the last row.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Opens the validation-rules PDF with the system's default handler for web addresses.
    ''' </summary>
    Private Sub Label92_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-06/CBDT_e-Filing_ITR_1_Validation_Rules_V_1.0.pdf")
    End Sub

    ''' <summary>
    ''' Despite the button's name, this deletes this assessee's saved rows for the current
    ''' assessment year from the three ITRU tables after a Yes confirmation, then closes the form.
    ''' Nothing is deleted if the user answers anything but Yes.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If ShowDialogMSG("Are you sure want to Delete Data.") = System.Windows.Forms.DialogResult.Yes Then
            strSql = "Delete from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(strSql)
            strSql = "Delete from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(strSql)
            strSql = "Delete from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(strSql)
            ShowMessage("Data Deleted Successfully..")
            Me.Close()
        End If
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stops on the last tab rather than wrapping to the first.
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub

    Private Sub PicPrint_Click(sender As Object, e As EventArgs)
        ITR_V_Word()
    End Sub

    ''' <summary>
    ''' Fills the ITR-V template's bookmarks with the assessment year, PAN, acknowledgement number,
    ''' today's date and this machine's IPv4 address, then saves a .docx named from the PAN and
    ''' financial year under ITRWord and opens it. An empty PAN stops it early, because the PAN is
    ''' part of the output file name.
    ''' </summary>
    Sub ITR_V_Word()

        Dim reporting11 As Object
        Dim aa As Short
        Dim bb As Short
        Dim cc As Short

        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        reporting11 = Application.StartupPath & "\Report\ITR-V"
        Dim document As New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\ITR-V", Syncfusion.DocIO.FormatType.Automatic)
        Dim document11 As Syncfusion.DocIO.DLS.WordDocument
        document11 = document

        Dim bookmarkNavigator11 As New Syncfusion.DocIO.DLS.BookmarksNavigator(document11)
        Dim CharacterFormat11 As New Syncfusion.DocIO.DLS.WCharacterFormat(document11)
        Dim bold11 As New Syncfusion.DocIO.DLS.WCharacterFormat(document11)
        CharacterFormat11.Bold = True
        CharacterFormat11.FontSize = 9
        CharacterFormat11.FontName = "Times New Roman"

        Dim ff As String
        ff = String.Empty
        ' Walks every address of the local host and keeps the last IPv4 one, so ff stays empty if
        ' the machine has only IPv6 or no addresses.
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim iphe As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)
        For Each ipheal As System.Net.IPAddress In iphe.AddressList
            If ipheal.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                ff = ipheal.ToString()
            End If
        Next


        ' Each bookmark must exist in the template; every inserted value gets the same bold
        ' 9-point Times New Roman format.
        bookmarkNavigator11.MoveToBookmark("AY")
        bookmarkNavigator11.InsertText(strAY).ApplyCharacterFormat(CharacterFormat11)
        Dim strName As String
        bookmarkNavigator11.MoveToBookmark("PIName")
        bookmarkNavigator11.InsertText(strName).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIPAN")
        bookmarkNavigator11.InsertText(txtPAN.Text).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIFilled")
        bookmarkNavigator11.InsertText("ITR - 1").ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIAckNo")
        bookmarkNavigator11.InsertText(txtITRUAck.Text).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIVName")
        bookmarkNavigator11.InsertText(strName).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIVAckNo")
        bookmarkNavigator11.InsertText(txtITRUAck.Text).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIVACCNo")
        bookmarkNavigator11.InsertText(txtPAN.Text).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PIDtOfSubmission")
        bookmarkNavigator11.InsertText(DateString).ApplyCharacterFormat(CharacterFormat11)
        bookmarkNavigator11.MoveToBookmark("PiSourceAddress")
        bookmarkNavigator11.InsertText(ff).ApplyCharacterFormat(CharacterFormat11)

        ' The save path and the open path are built identically, so the file that is opened is the
        ' one just written.
        document11.Save(Application.StartupPath & "\ITRWord\" & "ITR-V-" & txtPAN.Text & " FY " & strFinancialYear.ToString & ".docx")
        System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\" & "ITR-V-" & txtPAN.Text & " FY " & strFinancialYear.ToString & ".docx")
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Shell("explorer https://taxsoftware.example/temp/AboutITR_UForFilingofUpdatedReturn.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    ''' <summary>
    ''' Adds a row when the user advances past the end, like the other Advance handlers.
    ''' </summary>
    Private Sub sprITRUReturn_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprITRUReturn_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Resets both aggregate-liability boxes before recomputing, so only the branch ClalationSN9
    ''' takes keeps a non-zero value. Any refund claimed or issued zeroes the amount payable on the
    ''' last valid return, because the two cannot both apply.
    ''' </summary>
    Private Sub txtITRURefundIssue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITRURefundIssue.TextChanged, txtITRURefundClaimed.TextChanged
        txtITRUAggTaxLiaRefundIssue.Text = 0
        txtITRUAggTaxLiaRefundNotIssue.Text = 0
        If Val(txtITRURefundClaimed.Text) <> 0 Or Val(txtITRURefundIssue.Text) <> 0 Then
            txtITRUAmtPayableonLastValidRet.Text = 0
        End If
        ClalationSN9()
    End Sub
    ''' <summary>
    ''' Computes the aggregate liability into one of two boxes. An issued refund above zero selects
    ''' the "issued" box, otherwise the "claimed" figure goes to the "not issued" box. Example:
    ''' payable 10000, refund issued 2000, last-return payable 3000, regular self-assessment 1000,
    ''' refundable 500 gives 10000 + 2000 - (3000 + 1000 + 500) = 7500 in the issued box. Val treats
    ''' blank or non-numeric text as 0.
    ''' </summary>
    Private Sub ClalationSN9()
        If Val(txtITRURefundIssue.Text) > 0 Then
            txtITRUAggTaxLiaRefundIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundIssue.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
        Else

            txtITRUAggTaxLiaRefundNotIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundClaimed.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
        End If
    End Sub

    Private Sub txtAmtPayable_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAmtPayable.TextChanged
        ' A non-zero amount payable on the last valid return clears both refund boxes, keeping the
        ' two cases exclusive as in the refund handler.
        If Val(txtITRUAmtPayableonLastValidRet.Text) <> 0 Then
            txtITRURefundClaimed.Text = 0
            txtITRURefundIssue.Text = 0
        End If
        ClalationSN9()

    End Sub

    ''' <summary>
    ''' Derives the additional tax liability from the aggregate liability less the 234F amount.
    ''' Combo index 0 takes a quarter and any other index takes half. Example: 7500 + 0 - 1000 =
    ''' 6500 becomes 1625 at index 0 and 3250 otherwise. A result of zero or less gives no
    ''' additional liability. Math.Round uses banker's rounding, so 2.5 becomes 2.
    ''' </summary>
    Private Sub txtAggTaxLiaRefundNotIssue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITRU234F.TextChanged, txtITRUAggTaxLiaRefundNotIssue.TextChanged, txtITRUAggTaxLiaRefundIssue.TextChanged
        Dim tavoid As Double
        txtITRUAddiTaxLia.Text = 0
        txtITRUNetAmtPayable.Text = 0
        tavoid = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) - Val(txtITRU234F.Text)
        If tavoid > 0 Then
            If cboITRUTaxReturn.SelectedIndex = 0 Then
                txtITRUAddiTaxLia.Text = Math.Round(tavoid * 0.25)
            Else
                txtITRUAddiTaxLia.Text = Math.Round(tavoid * 0.5)
            End If
        Else
            txtITRUAddiTaxLia.Text = 0
        End If
        ' Called directly so that net payable and tax due refresh even when the
        ' additional-liability text did not change and its handler would not fire.
        txtITRUAddiTaxLia_TextChanged(Nothing, Nothing)
        txtITRUTax140B_TextChanged(Nothing, Nothing)

    End Sub

    Private Sub txtITRUTax140B_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTax140B.TextChanged
        ' Tax due is net payable minus the 140B tax, floored at zero, so overpayment never shows
        ' as a negative due.
        txtITRUTaxDue.Text = Val(txtITRUNetAmtPayable.Text) - Val(txtITRUTax140B.Text)
        If Val(txtITRUTaxDue.Text) < 0 Then
            txtITRUTaxDue.Text = 0
        End If
    End Sub

    Private Sub cboITRUTaxReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboITRUTaxReturn.SelectedIndexChanged
        txtAggTaxLiaRefundNotIssue_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtITRUAmtPayableonLastValidRet_TextChanged(sender As Object, e As EventArgs) Handles txtITRURegularSA.TextChanged, txtITRUAmtPayableonLastValidRet.TextChanged
        ClalationSN9()

    End Sub

    Private Sub txtITRU140B_TextChanged(sender As Object, e As EventArgs) Handles txtITRU140B.TextChanged
        txtITRUTax140B.Text = Val(txtITRU140B.Text)
    End Sub

    Private Sub cboITRUAssyr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboITRUAssyr.SelectedIndexChanged
        ' "Yes" enables the previous-return fields and the reason checkboxes and unchecks ChkRet.
        ' Any other text clears and disables them and checks ChkRet, whose handler then resets the
        ' tax-credit combo and the return grid.
        If cboITRUAssyr.Text = "Yes" Then
            txtITRUTotHead_TextChanged(Nothing, Nothing)
            cboITRUField139.Enabled = True
            cboITRUITRType.Enabled = True
            txtITRUAck.Enabled = True
            mskITRUDate.Enabled = True
            ChkRet.Checked = False
            ChkRet.Enabled = False
            ChkIncnotRep.Enabled = True
            ChkHeadInc.Enabled = True
            ChkReducarfwd.Enabled = True
            ChkReduDepr.Enabled = True
            ChkRedTaxcredit.Enabled = True
            ChkRateofTax.Enabled = True
            ChkOtherRate.Enabled = True
        Else
            txtITRUtotInconLastValidRet.Text = 0
            cboITRUField139.Text = ""
            cboITRUITRType.Text = ""
            txtITRUAck.Text = ""
            mskITRUDate.Text = ""
            cboITRUField139.Enabled = False
            cboITRUITRType.Enabled = False
            txtITRUAck.Enabled = False
            mskITRUDate.Enabled = False
            ChkRet.Checked = True
            ChkRet.Enabled = True
            ChkIncnotRep.Checked = False
            ChkHeadInc.Checked = False
            ChkReducarfwd.Checked = False
            ChkReduDepr.Checked = False
            ChkRedTaxcredit.Checked = False
            ChkRateofTax.Checked = False
            ChkOtherRate.Checked = False
            ChkIncnotRep.Enabled = False
            ChkHeadInc.Enabled = False
            ChkReducarfwd.Enabled = False
            ChkReduDepr.Enabled = False
            ChkRedTaxcredit.Enabled = False
            ChkRateofTax.Enabled = False
            ChkOtherRate.Enabled = False
        End If
    End Sub

    Private Sub txtITRUTotHead_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTotHead.TextChanged
        If cboITRUAssyr.Text = "Yes" Then
            ' Income on the last valid return is the Part B-TI total minus the sum of heads, e.g.
            ' 500000 - 450000 = 50000. It is zero when the combo is not "Yes".
            txtITRUtotInconLastValidRet.Text = Val(txtITRUTotIncPartBTI.Text) - Val(txtITRUTotHead.Text)
        Else
            txtITRUtotInconLastValidRet.Text = 0
        End If
    End Sub

    Private Sub txtITRUAddiTaxLia_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAddiTaxLia.TextChanged
        ' Net payable adds back both aggregate boxes and the additional liability, but not the
        ' 234F amount that was subtracted when the additional liability was sized.
        txtITRUNetAmtPayable.Text = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) + Val(txtITRUAddiTaxLia.Text)
    End Sub

    Private Sub sprITRUTxPayment_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment.Change
        Dim ff As Short
        txtITRU140B.Text = 0
        ' Sums column 3 over the non-empty rows into the 140B box. Each assignment fires that
        ' box's handler, which copies the total into the 140B tax box and recomputes tax due. The
        ' Short counter limits this to 32767 rows.
        For ff = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            txtITRU140B.Text = Val(txtITRU140B.Text) + Val(sprITRUTxPayment_Sheet1.Cells(ff, 3).Value)
        Next
    End Sub

    Private Sub sprITRUTxPayment2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment2.Change
        Dim ff As Short
        txtITRU140B2.Text = 0
        ' Same summation for the second payment grid into its own 140B box, which feeds no further
        ' handler here.
        For ff = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            txtITRU140B2.Text = Val(txtITRU140B2.Text) + Val(sprITRUTxPayment2_Sheet1.Cells(ff, 3).Value)
        Next
    End Sub

    Private Sub txtITRUSal_TextChanged(sender As Object, e As EventArgs) Handles txtITRUCG.TextChanged, txtITRUHP.TextChanged, txtITRUOS.TextChanged, txtITRUBP.TextChanged, txtITRUSal.TextChanged
        ' Any change to one of the five head incomes recomputes their total, which in turn
        ' recomputes income on the last valid return.
        txtITRUTotHead.Text = Val(txtITRUSal.Text) + Val(txtITRUHP.Text) + Val(txtITRUBP.Text) + Val(txtITRUCG.Text) + Val(txtITRUOS.Text)
    End Sub

    Private Sub ChkRet_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRet.CheckedChanged
        If ChkRet.Checked Then
            cboITRUTaxcredit.Text = ""
            cboITRUTaxcredit.Enabled = False
            ' Clearing to 0 rows and then setting 2 discards all entered return rows and leaves
            ' two blank ones.
            sprITRUReturn_Sheet1.RowCount = 0
            sprITRUReturn_Sheet1.RowCount = 2
        Else
            cboITRUTaxcredit.Enabled = True
        End If

    End Sub

    Private Sub sprITRUTxPayment_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUTxPayment.Advance
        If e.AdvanceNext Then
            sprITRUTxPayment_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUTxPayment_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUTxPayment.MouseDown
        ' Records which grid the context-menu delete will act on.
        activeSpread = sprITRUTxPayment
    End Sub

    Private Sub sprITRUTxPayment2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUTxPayment2.Advance
        If e.AdvanceNext Then
            sprITRUTxPayment2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUTxPayment2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUTxPayment2.MouseDown
        activeSpread = sprITRUTxPayment2
    End Sub

    ''' <summary>
    ''' Relies on a prior mouse-down having set activeSpread. After rows are removed, only the two
    ''' payment grids have their totals re-summed; the return grid has no derived total.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        DeleteRows(activeSpread)
        Select Case activeSpread.Name
            Case "sprITRUTxPayment"
                sprITRUTxPayment_Change(Nothing, Nothing)
            Case "sprITRUTxPayment2"
                sprITRUTxPayment2_Change(Nothing, Nothing)
        End Select

    End Sub

    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        ' The refundable amount is zeroed before the fill so a stale value cannot carry into the
        ' ClalationSN9 recomputation that follows.
        txtITRUAmtRefundable.Text = 0
        FillFromDB()
        ClalationSN9()
        lblFillFrom.Text = "Filled From Computation"
    End Sub

    Private Sub picSATax2_Click(sender As Object, e As EventArgs) Handles picSATax2.Click
        My.Forms.frmChallan280.Show()
        My.Forms.frmChallan280.BringToFront()
        ' Seeds the challan's tax with the net amount payable passed through
        ' RoundNumberToNearest10, and resets the education-cess box to 0.
        My.Forms.frmChallan280.txtTax.Text = RoundNumberToNearest10(Val(txtITRUNetAmtPayable.Text))
        My.Forms.frmChallan280.txtEC.Text = 0
    End Sub

    Private Sub sprITRUReturn_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUReturn.MouseDown
        activeSpread = sprITRUReturn
    End Sub


End Class
