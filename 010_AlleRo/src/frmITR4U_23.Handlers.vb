' Handles the updated-return form's events and helpers. Choosing a return type picks which saved
' return file, if any, fills the form. The deduction and 140B payment grids keep their total boxes
' up to date. ComputationDetails sets the form's figures beside those of dtTaxDetails and the
' database. The acknowledgement button fills a Word template. All of them share the form's
' return-file paths, strAY, intAssesseeNo and the text boxes. The grid totals are read by
' ComputationDetails, so they must be current before it runs.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Net
Imports System.Net.Sockets

' Handlers and helpers that the files of frmITR4U_23 call and that none of them holds, taken from the
' sibling updated-return screens: 004's frmITR4U_24 (ComputationDetails, cboReturnType, the grid
' change handlers, in Visual Basic) and 001's frmITR1U_20 (CallDeduction, the acknowledgement).
Partial Public Class frmITR4U_23
    ''' <summary>
    ''' Picks the saved return file of the chosen return type and loads it; without one the form keeps its
    ''' figures. ImportJSon detaches this handler while it fills the form.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\ITR-4U " & intAssesseeNo & " " & strAY
        streReturnFileRevised = streReturnFile & "R"
        streReturnFileIntimation = streReturnFile & "I"
        streReturnFileDefective = streReturnFile & "D"
        ' While blnLoadFormITR is set, only the paths are updated and no file is loaded.
        If blnLoadFormITR Then Exit Sub
        Dim strFile As String = streReturnFile
        ' Revised and defective returns also set the matching return code. Rectification only
        ' moves focus.
        If cboReturnType.Text = "Revised" Then
            strFile = streReturnFileRevised
            cboReturnCode.Text = "17-Revised Return-139(5)"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFile = streReturnFileIntimation
            txtLastName.Focus()
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFile = streReturnFileDefective
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
        End If
        ' Dir returns a name only when the file exists. Only an existing file of the chosen type
        ' is imported, and the label then reports saved data.
        If Dir(strFile) <> "" Then
            ImportJSon(strFile)
            lblFillFrom.Text = "Fill from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        ElseIf strFile = streReturnFile Then
            lblFillFrom.Text = "Fill from Computation"
            lblFillFrom.ForeColor = Color.Blue
        Else
            lblFillFrom.Text = "Fill from Original Data"
            lblFillFrom.ForeColor = Color.Blue
        End If
    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicNonEReturnAckno.Click
        ' The acknowledgement needs the PAN for its ten PAN bookmarks and its file name, so the
        ' routine stops here without one.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        ' The wait cursor covers the template filling and the saving of the document.
        Me.Cursor = Cursors.WaitCursor
        AcknowledgementPreview()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        CallDeduction()
    End Sub

    ''' <summary>
    ''' Rows are read only up to NonEmptyRowCount. Val turns empty or text cells into 0, so they add
    ''' nothing.
    ''' </summary>
    Private Sub CallDeduction()
        ' Column 1 (claimed) feeds txtDeduction and column 2 (allowed) txtTotalDeduction.
        txtDeduction.Text = 0
        txtTotalDeduction.Text = 0
        ' Each pass adds one row's values to the running totals kept in the two boxes. For rows of
        ' 50000/50000 and 20000/15000, the results are 70000 claimed and 65000 allowed.
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeduction.Text = Val(txtDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next i
    End Sub

    ''' <summary>
    ''' txtITRU140B becomes the sum of column 3 of the first 140B payment grid. It is reset to 0
    ''' first so that edits do not add up twice.
    ''' </summary>
    Private Sub sprITRUTxPayment_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment.Change
        txtITRU140B.Text = 0
        For i As Integer = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            txtITRU140B.Text = Val(txtITRU140B.Text) + Val(sprITRUTxPayment_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' This is the same total for the second payment grid, kept in txtITRU140B2.
    ''' </summary>
    Private Sub sprITRUTxPayment2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment2.Change
        txtITRU140B2.Text = 0
        For i As Integer = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            txtITRU140B2.Text = Val(txtITRU140B2.Text) + Val(sprITRUTxPayment2_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Shows the computation beside the return: column 1 from the saved tax details and the
    ''' database, column 2 from this form; rows that differ are marked red.
    ''' </summary>
    Private Sub ComputationDetails()
        ' The default form instance is used, so a second call fills the same window. The window is
        ' shown before its cells are filled.
        With My.Forms.frmComputationDetails
            .lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
            .Show()
            .BringToFront()
            ' Column 2 takes this form's figures. The heads this form does not hold are blanked,
            ' and they read as 0 when rows are compared.
            .sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
            .sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHouseIncome.Text)
            .sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtBusinessIncome.Text)
            .sprComputationReport_Sheet1.Cells(3, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(4, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(5, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(6, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(7, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(8, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(9, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncom.Text)
            .sprComputationReport_Sheet1.Cells(11, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(12, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(13, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(15, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtTotalDeduction.Text)
            .sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtTotalIncome.Text)
            .sprComputationReport_Sheet1.Cells(18, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(19, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(20, 2).Value = ""
            .sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtTaxPlusSCEduCess.Text)
            .sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
            .sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
            .sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
            ' Tax paid on self-assessment and total tax paid include the 140B amount, so that they
            ' match the database side of row 25.
            .sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text) + Val(txtITRUTax140B.Text)
            .sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxPaid.Text) + Val(txtITRUTax140B.Text)
            .sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtITRUTaxDue.Text)
            .sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
            Dim lngAmt As Long
            ' Column 1 is filled only when the saved computation has a row; otherwise it stays as
            ' it was.
            If dtTaxDetails.Rows.Count > 0 Then
                .sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SalIncome")), 0, dtTaxDetails.Rows(0)("SalIncome")))
                .sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("HPIncome")), 0, dtTaxDetails.Rows(0)("HPIncome")))
                .sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("BussIncome")), 0, dtTaxDetails.Rows(0)("BussIncome")))
                .sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpeculationProfit")), 0, dtTaxDetails.Rows(0)("SpeculationProfit")))
                .sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpecifiedProfit")), 0, dtTaxDetails.Rows(0)("SpecifiedProfit")))
                .sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG111A")), 0, dtTaxDetails.Rows(0)("STCG111A")))
                .sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG30")), 0, dtTaxDetails.Rows(0)("STCG30")))
                .sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCGOther")), 0, dtTaxDetails.Rows(0)("STCGOther")))
                .sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG10")), 0, dtTaxDetails.Rows(0)("LTCG10")))
                .sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG20")), 0, dtTaxDetails.Rows(0)("LTCG20")))
                .sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("OthIncome")), 0, dtTaxDetails.Rows(0)("OthIncome")))
                ' Row 10 of column 1 is other income plus clubbed income. Each null is read as 0.
                .sprComputationReport_Sheet1.Cells(10, 1).Value = Val(.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
                .sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString())
                .sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
                .sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
                .sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString()) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString())
                .sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPlusCess")), 0, dtTaxDetails.Rows(0)("TaxPlusCess")))
                ' The TCS part of the TDS claimed comes from TDSDetails. A null sum becomes 0.
                strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo & " And AY='" & strAY & "' and TDSTCS='TCS'"
                lngAmt = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
                ' The combined TDS/TCS figure is split: TDS is the total minus TCS, and TCS is the
                ' summed amount. For a total of 15000 with 2000 TCS, the rows get 13000 and 2000.
                .sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS")), 0, dtTaxDetails.Rows(0)("TDSTCS"))) - lngAmt
                .sprComputationReport_Sheet1.Cells(23, 1).Value = lngAmt
                .sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid")), 0, dtTaxDetails.Rows(0)("AdvTaxPaid")))
                ' Row 25 adds up the rounded self-assessment tax, the 140B(1) payments from
                ' ITRUTaxDetails and the tax paid before self-assessment.
                lngAmt = Math.Round(Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid")), 0, dtTaxDetails.Rows(0)("SAPaid"))))
                strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "' AND PaymentType = '140B(1)'"
                lngAmt = Math.Round(lngAmt + Val(Getsqlvalue(strsql, Nothing).ToString()))
                lngAmt = lngAmt + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString())
                .sprComputationReport_Sheet1.Cells(25, 1).Value = lngAmt
                strsql = "Select Taxdue from ITRU where AssesseeNo=" & intAssesseeNo & " And AY='" & strAY & "'"
                ' Row 27 of column 1 is the tax due saved in the ITRU row for this assessee and
                ' year.
                .sprComputationReport_Sheet1.Cells(27, 1).Value = Val(Getsqlvalue(strsql, Nothing).ToString())
            End If
            ' When column 1 exceeds column 2 by less than 10, or column 2 is the larger, column 2
            ' takes column 1's value, so the row cannot be marked red later. For example, 5000
            ' against 4995 gives 5 and both read 5000.
            If Val(.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
                .sprComputationReport_Sheet1.Cells(27, 2).Value = Val(.sprComputationReport_Sheet1.Cells(27, 1).Value)
            End If
            ' The refund row gets the same treatment as the tax-due row.
            If Val(.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
                .sprComputationReport_Sheet1.Cells(28, 2).Value = Val(.sprComputationReport_Sheet1.Cells(28, 1).Value)
            End If
            ' Rows are compared by value. Any difference marks the row red, so blank heads differ
            ' from non-zero database figures.
            Dim blnFlag As Boolean = False
            For intI As Short = 0 To .sprComputationReport_Sheet1.NonEmptyRowCount - 1
                ' Total income gets a margin: it is marked red only when the two columns differ by
                ' more than 20. For example, 500000 against 500015 stays unmarked.
                If intI = 17 Then
                    If Math.Abs(Val(.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(.sprComputationReport_Sheet1.Cells(17, 1).Value)) > 20 Then
                        .sprComputationReport_Sheet1.Rows(intI).BackColor = Color.Red
                        blnFlag = True
                    End If
                ElseIf Val(.sprComputationReport_Sheet1.Cells(intI, 1).Value) <> Val(.sprComputationReport_Sheet1.Cells(intI, 2).Value) Then
                    .sprComputationReport_Sheet1.Rows(intI).BackColor = Color.Red
                    blnFlag = True
                End If
            Next
            ' The note about the new regime comes first, and the exempt income line is appended
            ' after it.
            If cboNewTaxRegime.Text = "Yes" Then
                .lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation." & vbCrLf
            End If
            .lblOthMsg.Text = .lblOthMsg.Text & "Total Exempt Income Rs. " & Val(txtExemptOth.Text).ToString() & vbCrLf
            blnFlag = False
            ' blnFlag is reused here to record whether any other-sources row is coded 89A.
            For intI As Short = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                If sprOS_Sheet1.Cells(intI, 0).Text = "89A" Then blnFlag = True
            Next
            ' The Form 10EE reminder is added when any of the three 89A relief boxes is non-zero
            ' or an 89A row exists.
            If Not (Val(txtSalNotified89A.Text) = 0 And Val(txtIncreliefus89A.Text) = 0 And Val(txtIncreliefus89AOS.Text) = 0) Or blnFlag Then
                .lblOthMsg.Text = .lblOthMsg.Text & "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources."
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the ITR-V template (Report\Acknowledgement20U) from this form, saves it under ITRWord and opens it.
    ''' </summary>
    Private Sub AcknowledgementPreview()
        'Load the Word template document

        Dim wordReportPath As String = Application.StartupPath & "\Report\" & "Acknowledgement20U"

        ' The template is opened from the Report folder as a .docx file, and its bookmarks are
        ' then filled one by one.
        Dim wordDocument As WordDocument = New WordDocument(Application.StartupPath & "\Report\" & "Acknowledgement20U", FormatType.Docx)
        'Get the bookmarks from Word template

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(wordDocument)
        Dim wordCharFormat As WCharacterFormat = New WCharacterFormat(wordDocument)
        Dim wordCharFormatBack As WCharacterFormat = New WCharacterFormat(wordDocument)

        'Apply font style and font size to the text of the bookmark
        wordCharFormat.Bold = True
        ' Every bookmark up to the verifier's name gets bold 9-point Times New Roman. The Ack1
        ' figures further down keep the template's own formatting.
        wordCharFormat.FontSize = 9
        wordCharFormat.FontName = "Times New Roman"

        bookmarksNavigator.MoveToBookmark("AY")
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FY")
        ' The FY bookmark is given the text of strAY.
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("ReceivedWithanks")
        ' The name is joined with single spaces and trimmed, so empty middle or last names leave
        ' no spaces at the ends.
        bookmarksNavigator.InsertText(Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FirstName")
        bookmarksNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("MiddleName")
        bookmarksNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("LastName")
        bookmarksNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FormNumber")
        bookmarksNavigator.InsertText("ITRNo.1U(SAHAJ)").ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Status")
        bookmarksNavigator.InsertText("Individual").ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("filed_us")
        bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("eAckNo")
        bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN1")
        ' The PAN is written one character per bookmark. Mid gives an empty string past the end,
        ' so a short PAN leaves the later boxes blank.
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN2")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN3")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN4")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN5")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN6")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN7")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN8")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN9")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PAN10")
        bookmarksNavigator.InsertText(Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(wordCharFormat)


        bookmarksNavigator.MoveToBookmark("FlatDoorBuilding")
        bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("NameOfPremises")
        bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("RoadStreet")
        bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("AreaLocality")
        bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("TownCity")
        bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("State")
        bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(wordCharFormat)


        ' The PIN is split into its six digits the same way as the PAN.
        bookmarksNavigator.MoveToBookmark("PIN1")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIN2")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIN3")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIN4")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIN5")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIN6")
        bookmarksNavigator.InsertText(Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(wordCharFormat)

        ' The last IPv4 address of this host, or an empty string if
        ' there is none.
        Dim localIP As String = String.Empty
        Dim strHostName As String = Dns.GetHostName()
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(strHostName)
        ' The last IPv4 address in the host entry wins, because each match overwrites the one
        ' before. IPv6 entries are skipped.
        For Each hostAddress As System.Net.IPAddress In hostEntry.AddressList
            If (hostAddress.AddressFamily = AddressFamily.InterNetwork) Then
                localIP = hostAddress.ToString()
            End If
        Next

        bookmarksNavigator.MoveToBookmark("AckDate")
        bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("IPAddress")
        bookmarksNavigator.InsertText(localIP).ApplyCharacterFormat(wordCharFormat)


        bookmarksNavigator.MoveToBookmark("AckPan")
        bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("VerifiedPerson")
        bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Ack1b")
        bookmarksNavigator.InsertText(txtITRUTotIncPartBTI.Text)

        bookmarksNavigator.MoveToBookmark("Ack1b1")   'TotalIncomeInLastValidReturn
        bookmarksNavigator.InsertText(txtITRUtotInconLastValidRet.Text)

        bookmarksNavigator.MoveToBookmark("Ack1e")
        ' Val turns an empty or non-numeric box into 0, so Ack1e, Ack1g and Ack1h always show a
        ' number. Ack1b, Ack1b1, Ack1f and Ack1i take the box text as it is.
        bookmarksNavigator.InsertText(CStr(Val(txtITRUAggTaxLiaRefundNotIssue.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1f")
        bookmarksNavigator.InsertText(txtITRUAddiTaxLia.Text)

        bookmarksNavigator.MoveToBookmark("Ack1g")
        bookmarksNavigator.InsertText(CStr(Val(txtITRUNetAmtPayable.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1h")
        bookmarksNavigator.InsertText(CStr(Val(txtITRUTax140B.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1i")
        bookmarksNavigator.InsertText(txtITRUTaxDue.Text)

        ' The file name is PAN, then the first four characters of the AY, then Ack.docx; AY
        ' 2023-24 gives <PAN>2023Ack.docx in ITRWord.
        wordDocument.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")

        ' The same path is passed to Process.Start, which opens the saved document.
        Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")
    End Sub
End Class
