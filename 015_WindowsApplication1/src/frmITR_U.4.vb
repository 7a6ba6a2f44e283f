' Fills Word templates for an updated income-tax return from this form's controls, deletes the
' saved return, and recomputes the dependent tax amounts whenever an input box changes.
' WordGeneralInfo and ITR_V_Word move a BookmarksNavigator to each named bookmark and insert a
' control's text with one shared bold 9-point character format; spreadsheet rows are copied into
' numbered template tables. The calculations form a chain of TextChanged handlers: refund and
' payable inputs feed ClalationSN9, its two aggregate liability boxes feed the additional-tax
' handler, and that ends in the tax-due box. Each handler writes numeric results straight into
' text boxes, and those writes can raise further handlers.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Runtime.InteropServices
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.Net
Imports System.Net.Sockets
Imports Syncfusion.DocIO.DLS.Structures
Imports System.Web.UI.WebControls
Imports System.Runtime.Remoting.Messaging

Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the general information and payment details into an already opened template document,
    ''' so the caller must supply a navigator and format built on that same document. Tick-box
    ''' answers insert a check mark at one of a pair of bookmarks, and a blank answer ticks neither
    ''' box.
    ''' </summary>
    Private Sub WordGeneralInfo(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)

        ''PART A 
        Dim Ack As String
        If Me.txtAssesseeName.Text <> "" Then
            Ack = Me.txtAssesseeName.Text
        End If

        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(strAY).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIPan")
        bookmarkNavigator.InsertText(Me.txtPAN.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIName")
        bookmarkNavigator.InsertText(Me.txtAssesseeName.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Adharno")
        bookmarkNavigator.InsertText(Me.txtAadharNo.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Adharno")
        bookmarkNavigator.InsertText(Me.txtAadharId.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("ITRType")
        bookmarkNavigator.InsertText(Me.cboITRUITRType.Text).ApplyCharacterFormat(characterformat)

        If Me.cboITRUAssyr.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("RetYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf Me.cboITRUAssyr.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("RetNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        ' Any value other than "139-1" ticks the other box, including an empty combo.
        If Me.cboITRUField139.Text = "139-1" Then
            bookmarkNavigator.MoveToBookmark("Field139_1")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("Field139_oth")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        bookmarkNavigator.MoveToBookmark("Ackno")
        bookmarkNavigator.InsertText(Me.txtITRUAck.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Datefiling")
        bookmarkNavigator.InsertText(Me.mskITRUDate.Text).ApplyCharacterFormat(characterformat)

        If Me.cboITRUfill139.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("fill139Yes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf Me.cboITRUfill139.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("fill139No")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        ' Only the first two period choices have a bookmark here, so selecting index 2 or 3 ticks
        ' nothing in the document.
        If Me.cboITRUTaxReturn.SelectedIndex = 0 Then
            bookmarkNavigator.MoveToBookmark("Upto12")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf Me.cboITRUTaxReturn.SelectedIndex = 1 Then
            bookmarkNavigator.MoveToBookmark("Betw12to24")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        bookmarkNavigator.MoveToBookmark("ITRs1to7Yes")
        bookmarkNavigator.InsertText(Me.cboITRUpdatingInc.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("RetPrev")
        ' Each check box is written as the literal text Yes or No rather than as a tick mark.
        bookmarkNavigator.InsertText(IIf(Me.ChkRet.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("IncnotRep")
        bookmarkNavigator.InsertText(IIf(Me.ChkIncnotRep.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("HeadInc")
        bookmarkNavigator.InsertText(IIf(Me.ChkHeadInc.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Reducarfwd")
        bookmarkNavigator.InsertText(IIf(Me.ChkReducarfwd.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("ReduDepr")
        bookmarkNavigator.InsertText(IIf(Me.ChkReduDepr.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("RedTaxcredit")
        bookmarkNavigator.InsertText(IIf(Me.ChkRedTaxcredit.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("RateofTax")
        bookmarkNavigator.InsertText(IIf(Me.ChkRateofTax.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("OtherRate")
        bookmarkNavigator.InsertText(IIf(Me.ChkOtherRate.Checked, "Yes", "No")).ApplyCharacterFormat(characterformat)

        If Me.cboITRUTaxcredit.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("TaxcreditYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf Me.cboITRUTaxcredit.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("TaxcreditNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        Dim i As Integer
        Dim j As Integer

        ' Data row j sits one below the header row. A row is appended for every record except the
        ' last, so with 3 records the loop adds 2 rows and fills rows 1 to 3, the last one reusing
        ' the empty row already in the template. With no records the table is left untouched.
        For i = 0 To Me.sprITRUReturn_Sheet1.NonEmptyRowCount - 1
            j = (i + 1)
            With document.Sections(0).Tables(7)
                If i < sprITRUReturn_Sheet1.NonEmptyRowCount - 1 Then
                    .AddRow(True, True)
                End If
                .Item(j, 0).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
                .Item(j, 1).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 2).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 3).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
            End With
        Next

        ''PART B 
        bookmarkNavigator.MoveToBookmark("Incsalary")
        bookmarkNavigator.InsertText(Me.txtITRUSal.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("IncHP")
        bookmarkNavigator.InsertText(Me.txtITRUHP.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("IncBP")
        bookmarkNavigator.InsertText(Me.txtITRUBP.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("IncCG")
        bookmarkNavigator.InsertText(Me.txtITRUCG.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("IncOthsource")
        bookmarkNavigator.InsertText(Me.txtITRUOS.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Totaladdinc")
        bookmarkNavigator.InsertText(Me.txtITRUTotHead.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Totlastvalinc")
        bookmarkNavigator.InsertText(Me.txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("TotincTI")
        bookmarkNavigator.InsertText(Me.txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("AmtpayTTI")
        bookmarkNavigator.InsertText(Me.txtITRUAmtPayable.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("AmtRefTTI")
        bookmarkNavigator.InsertText(Me.txtITRUAmtRefundable.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("AmtLastret")
        bookmarkNavigator.InsertText(Me.txtITRUAmtPayableonLastValidRet.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("TotRefund")
        bookmarkNavigator.InsertText(Me.txtITRURefundClaimed.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Tot244A")
        bookmarkNavigator.InsertText(Me.txtITRURefundIssue.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Fee234F")
        bookmarkNavigator.InsertText(Me.txtITRU234F.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("RegTax")
        bookmarkNavigator.InsertText(Me.txtITRURegularSA.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Reundf9i")
        bookmarkNavigator.InsertText(Me.txtITRUAggTaxLiaRefundIssue.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Reundf9ii")
        bookmarkNavigator.InsertText(Me.txtITRUAggTaxLiaRefundNotIssue.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("AddInc")
        bookmarkNavigator.InsertText(Me.txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("NetAmt")
        bookmarkNavigator.InsertText(Me.txtITRUNetAmtPayable.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("TaxPaid")
        bookmarkNavigator.InsertText(Me.txtITRUTax140B.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TaxDue")
        bookmarkNavigator.InsertText(Me.txtITRUTaxDue.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("ITRU140B")
        bookmarkNavigator.InsertText(Me.txtITRU140B.Text).ApplyCharacterFormat(characterformat)

        For i = 0 To Me.sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            ' Row offset 3 places the first record below the three rows that come before it in
            ' this template table.
            j = (i + 3)
            With document.Sections(0).Tables(9)
                If i < sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1 Then
                    .AddRow(True, True)
                End If
                .Item(j, 0).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
                .Item(j, 1).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 2).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 3).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 4).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(characterformat)
            End With
        Next

        For i = 0 To Me.sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            ' This table starts its data at row 2, so the offset is 2 here.
            j = (i + 2)
            With document.Sections(0).Tables(11)
                If i < sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1 Then
                    .AddRow(True, True)
                End If
                .Item(j, 0).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
                .Item(j, 1).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 2).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 3).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
                .Item(j, 4).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(characterformat)
            End With
        Next

        bookmarkNavigator.MoveToBookmark("ITRU140B2")
        bookmarkNavigator.InsertText(Me.txtITRU140B2.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("ReliefAmt")
        bookmarkNavigator.InsertText(Me.txtITRURelifamt.Text).ApplyCharacterFormat(characterformat)

    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(Me.PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    ''' <summary>
    ''' When the user advances past the end of the sheet, one row is added so entry can continue
    ''' without a separate add action.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Opens an online validation-rules document in the default browser.
    ''' </summary>
    Private Sub Label92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-06/CBDT_e-Filing_ITR_1_Validation_Rules_V_1.0.pdf")
    End Sub

    ''' <summary>
    ''' Only a Yes answer removes anything. It deletes the main, dependent and tax-detail rows for
    ''' this assessee and year, then refreshes the assessee index view and closes the form.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrev.Click

        If ShowDialogMSG("Are you sure want to Delete Data.") = Windows.Forms.DialogResult.Yes Then

            ' Single quotes in the year are doubled so the value stays inside its SQL string
            ' literal. The assessee number is numeric and is concatenated as is.
            StrSql = "Delete from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            RunSql(StrSql)

            StrSql = "Delete from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            RunSql(StrSql)

            StrSql = "Delete from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            RunSql(StrSql)

            ShowMessage("Data Deleted Successfully..")

            frmAssesseeIndex.PicStofIncome_Click(Nothing, Nothing)

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Steps to the next tab and does nothing on the last one.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs)

        If Me.ITRTab.SelectedIndex < Me.ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If

    End Sub

    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ITR_V_Word()
    End Sub

    ''' <summary>
    ''' Builds the verification document from its own template and requires a PAN, because the PAN
    ''' is part of the saved file name.
    ''' </summary>
    Public Sub ITR_V_Word()

        If Me.txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim missing As Object = System.Windows.Forms.Application.StartupPath & "\Report\ITR-V"
        ' The template path has no extension, so the format is given explicitly as Docx.
        Dim document As WordDocument = New WordDocument(System.Windows.Forms.Application.StartupPath & "\Report\ITR-V", Syncfusion.DocIO.FormatType.Docx)
        Dim doc As WordDocument = document
        Dim bookmarkNavigator As BookmarksNavigator = New BookmarksNavigator(doc)
        Dim characterformat As WCharacterFormat = New WCharacterFormat(doc)
        Dim Chbox As WCharacterFormat = New WCharacterFormat(doc)

        characterformat.Bold = True
        characterformat.FontSize = 9
        characterformat.FontName = "Times New Roman"

        ''Part-I
        Dim strIP As String = String.Empty
        ' Looks up this machine's addresses and keeps the last IPv4 one in the list. strIP stays
        ' empty if there is none.
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim ipEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)
        Dim arr As System.Net.IPAddress() = ipEntry.AddressList
        For Each ip As System.Net.IPAddress In arr

            If ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                strIP = ip.ToString()
            End If
        Next

        Dim Ack As String

        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(strAY).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIName")
        bookmarkNavigator.InsertText(Ack).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIPAN")
        bookmarkNavigator.InsertText(Me.txtPAN.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIFilled")
        bookmarkNavigator.InsertText("ITR - 1").ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIAckNo")
        bookmarkNavigator.InsertText(Me.txtITRUAck.Text).ApplyCharacterFormat(characterformat)

        '' Verification
        bookmarkNavigator.MoveToBookmark("PIVName")
        bookmarkNavigator.InsertText(Ack).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIVAckNo")
        bookmarkNavigator.InsertText(Me.txtITRUAck.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIVACCNo")
        bookmarkNavigator.InsertText(Me.txtPAN.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PIDtOfSubmission")
        ' DateString is the current system date in month-day-year form.
        bookmarkNavigator.InsertText(DateString).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("PiSourceAddress")
        bookmarkNavigator.InsertText(strIP).ApplyCharacterFormat(characterformat)

        ' The output name combines the PAN and the financial year, so generating again for the
        ' same PAN and year overwrites the earlier file. The file is then opened with its
        ' associated application.
        document.Save(System.Windows.Forms.Application.StartupPath & "\ITRWord\ITR-V-" & Me.txtPAN.Text & " FY " & strFinancialYear.ToString & ".docx")
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\ITRWord\ITR-V-" & Me.txtPAN.Text & " FY " & strFinancialYear.ToString & ".docx")
        Cursor = Cursors.Default
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens an online tutorial through Explorer in a maximized window.
        Shell("explorer https://incometaxindia.gov.in/tutorials/51.updated-return.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub sprITRUReturn_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)

        If e.AdvanceNext = True Then
            sprITRUReturn_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Runs for any of five inputs that feed the aggregate liability. txtITRURegularSA and
    ''' txtITRUAmtPayableonLastValidRet also trigger the separate handler below, so ClalationSN9
    ''' runs twice for them.
    ''' </summary>
    Private Sub txtITRURefundIssue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtITRURefundIssue.TextChanged, txtITRURefundClaimed.TextChanged, txtITRUAmtPayableonLastValidRet.TextChanged, txtITRURegularSA.TextChanged, txtITRUAmtRefundable.TextChanged
        ' Both aggregate boxes are reset first because ClalationSN9 writes only one of them.
        ' Without the reset, a value left by the other branch would stay and be added into the
        ' total payable.
        txtITRUAggTaxLiaRefundIssue.Text = 0
        txtITRUAggTaxLiaRefundNotIssue.Text = 0

        ' A claimed or issued refund and a payable amount on the last return are treated as
        ' mutually exclusive, so the payable side is cleared. txtAmtPayable_TextChanged applies
        ' the reverse rule.
        If Val(txtITRURefundClaimed.Text) <> 0 Or Val(txtITRURefundIssue.Text) <> 0 Then
            txtITRUAmtPayableonLastValidRet.Text = 0
        End If
        ClalationSN9()
        ''234B
        If Val(txtITRURefundIssue.Text) > 0 And Val(txtITRUAggTaxLiaRefundIssue.Text) > 0 Then
            pic234B.Visible = True
            grb234C.Visible = True
        Else
            pic234B.Visible = False
            grb234C.Visible = False
            txtTot234B.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Aggregate liability equals amount payable plus the refund, minus the sum of the last-return
    ''' payable, regular tax and refundable amount. The issued refund takes priority over the
    ''' claimed one. Example: payable 50000, refund issued 10000, last-return payable 20000, regular
    ''' tax 5000 and refundable 0 give 50000 + 10000 - 25000 = 35000 in the issued box.
    ''' </summary>
    Private Sub ClalationSN9()

        If Val(txtITRURefundIssue.Text) > 0 Then
            txtITRUAggTaxLiaRefundIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundIssue.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
        Else
            txtITRUAggTaxLiaRefundNotIssue.Text = Val(txtITRUAmtPayable.Text) + Val(txtITRURefundClaimed.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtITRUAmtRefundable.Text))
        End If

        ' Negative results are clamped to 0. Val reads non-numeric or empty text as 0.
        If Val(txtITRUAggTaxLiaRefundIssue.Text) < 0 Then
            txtITRUAggTaxLiaRefundIssue.Text = 0
        End If

        If Val(txtITRUAggTaxLiaRefundNotIssue.Text) < 0 Then
            txtITRUAggTaxLiaRefundNotIssue.Text = 0
        End If

    End Sub

    Private Sub txtAmtPayable_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAmtPayable.TextChanged
        ' A nonzero payable amount on the last return clears both refund boxes, keeping refund and
        ' payable mutually exclusive before recalculating.
        If Val(txtITRUAmtPayableonLastValidRet.Text) <> 0 Then
            ''WHEN PREVIOUS YEAR TAX
            txtITRURefundClaimed.Text = 0
            txtITRURefundIssue.Text = 0
        End If
        ClalationSN9()
    End Sub

    ''' <summary>
    ''' Also raised when ClalationSN9 writes either aggregate box, and called directly when the
    ''' period combo changes.
    ''' </summary>
    Private Sub txtAggTaxLiaRefundNotIssue_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAggTaxLiaRefundNotIssue.TextChanged, txtITRUAggTaxLiaRefundIssue.TextChanged, txtITRU234F.TextChanged
        txtITRUAddiTaxLia.Text = 0
        txtITRUNetAmtPayable.Text = 0

        ' Fee 234F is subtracted from the combined liability. Example: 0 + 35000 - 1000 gives
        ' 34000.
        Dim TotPayable As Double = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) - Val(txtITRU234F.Text)
        If TotPayable > 0 Then
            lblAddTax.Visible = True
            ' The rate depends on the period index, and the 148 check box raises it: 25% becomes
            ' 35%, 50% becomes 60%, 60% becomes 70%, and 70% becomes 80%. Example: 34000 at index
            ' 0 gives 8500, or 11900 when ticked. Any other index leaves the amount at 0.
            If Me.cboITRUTaxReturn.SelectedIndex = 0 Then
                ' Math.Round defaults to banker's rounding, so an exact half goes to the even
                ' number: 10 × 0.25 = 2.5 gives 2.
                txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.25)
                lblAddTax.Text = "Additional income-tax liability on updated income [25% (" & TotPayable.ToString & ")]"
                If Chk148.Checked Then
                    txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.35)
                    lblAddTax.Text = "For Response u/s 148-Additional income-tax liability on updated income [35% (" & TotPayable.ToString & ")]"
                End If
            ElseIf Me.cboITRUTaxReturn.SelectedIndex = 1 Then
                txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.5)
                lblAddTax.Text = "Additional income-tax liability on updated income [50% (" & TotPayable.ToString & ")]"
                If Chk148.Checked Then
                    txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.6)
                    lblAddTax.Text = "For Response u/s 148-Additional income-tax liability on updated income [60% (" & TotPayable.ToString & ")]"
                End If
            ElseIf Me.cboITRUTaxReturn.SelectedIndex = 2 Then
                txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.6)
                lblAddTax.Text = "Additional income-tax liability on updated income [60% (" & TotPayable.ToString & ")]"
                If Chk148.Checked Then
                    txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.7)
                    lblAddTax.Text = "For Response u/s 148-Additional income-tax liability on updated income [70% (" & TotPayable.ToString & ")]"
                End If
            ElseIf Me.cboITRUTaxReturn.SelectedIndex = 3 Then
                txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.7)
                lblAddTax.Text = "Additional income-tax liability on updated income [70% (" & TotPayable.ToString & ")]"
                If Chk148.Checked Then
                    txtITRUAddiTaxLia.Text = Math.Round(TotPayable * 0.8)
                    lblAddTax.Text = "For Response u/s 148-Additional income-tax liability on updated income [80% (" & TotPayable.ToString & ")]"
                End If
            End If
        Else
            txtITRUAddiTaxLia.Text = 0
            lblAddTax.Visible = False
        End If

        If Val(txtITRUAddiTaxLia.Text) < 0 Then
            txtITRUAddiTaxLia.Text = 0
        End If

        ' The additional-tax handler is called explicitly, and tax due is then recomputed from the
        ' net amount payable.
        txtITRUAddiTaxLia_TextChanged(Nothing, Nothing)
        txtITRUTax140B_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtITRUTax140B_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTax140B.TextChanged
        ' Tax due is the net amount payable less the tax paid, floored at 0. Example: 12000 -
        ' 15000 gives -3000, which is stored as 0.
        txtITRUTaxDue.Text = Val(txtITRUNetAmtPayable.Text) - Val(txtITRUTax140B.Text)
        If Val(txtITRUTaxDue.Text) < 0 Then
            txtITRUTaxDue.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' A new period changes the rate, so the additional tax is recomputed even though no amount box
    ''' has changed.
    ''' </summary>
    Private Sub cboITRUTaxReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboITRUTaxReturn.SelectedIndexChanged
        txtAggTaxLiaRefundNotIssue_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtITRUAmtPayableonLastValidRet_TextChanged(sender As Object, e As EventArgs) Handles txtITRURegularSA.TextChanged, txtITRUAmtPayableonLastValidRet.TextChanged
        ClalationSN9()

    End Sub

    Private Sub txtITRU140B_TextChanged(sender As Object, e As EventArgs) Handles txtITRU140B.TextChanged
        ' Mirrors the entered amount into the box used for tax due. Assigning it raises
        ' txtITRUTax140B_TextChanged, which recomputes tax due.
        txtITRUTax140B.Text = Val(txtITRU140B.Text)
    End Sub

End Class
