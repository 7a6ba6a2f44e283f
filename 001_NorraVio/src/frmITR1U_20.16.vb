' Fills Word templates with the form's current field values through Syncfusion DocIO bookmarks,
' saves each result as a .docx under the ITRWord folder beside the executable, and opens it with
' Process.Start. ITR_V_Word builds the ITR-V page from the template Report\ITR-V.
' AcknowledgementPreview and AcknowledgementPreviewU build the acknowledgement from
' Report\Acknowledgement20 and Report\Acknowledgement20U. The two acknowledgement methods share
' the same upper section and differ only in which income and tax boxes feed the Ack1b to Ack1i
' bookmarks. Every method follows the same order: load the template, attach a BookmarksNavigator,
' move to a bookmark, insert text, then save and open. Besides the form's controls, they read the
' strAY and strFY form fields.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Net
Imports System.Net.Sockets
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

#Region "ITR-1 with Portable Document Formation(PDF)"
    ''' <summary>
    ''' Builds the ITR-V document. It is the only method here that checks for a PAN first, and it
    ''' names its output from the PAN and strFY.
    ''' </summary>
    Public Sub ITR_V_Word()
        ' The PAN is checked before anything else, including the cursor change, so an early exit
        ' leaves the cursor untouched.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Dim strFormName As String

        ' The wait cursor stays on through loading, filling, saving and launching, and is set back
        ' only after Process.Start returns.
        Me.Cursor = Cursors.WaitCursor

        strFormName = Application.StartupPath & "\Report\" & "ITR-V"
        'variable for WordDocument

        Dim wordDocument As WordDocument = New WordDocument(Application.StartupPath & "\Report\" & "ITR-V", FormatType.Docx)
        'Get the bookmarks from Word template

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(wordDocument)
        ' This one character format is applied to every insertion in this method, so all inserted
        ' values share the same bold 9-point font.
        Dim wordCharFormat As WCharacterFormat = New WCharacterFormat(wordDocument)
        Dim wordCharFormatBack As WCharacterFormat = New WCharacterFormat(wordDocument)

        'Apply font style and font size to the text of the bookmark
        wordCharFormat.Bold = True
        wordCharFormat.FontSize = 9
        wordCharFormat.FontName = "Times New Roman"

        ' Only non-empty middle and last names are appended, each with one leading space, so the
        ' name never has doubled spaces; e.g. first "Asha", middle "", last "Rao" gives "Asha
        ' Rao".
        Dim fullName As String
        fullName = txtFirstName.Text
        If txtMiddleName.Text <> "" Then fullName = fullName & " " & txtMiddleName.Text
        If txtLastName.Text <> "" Then fullName = fullName & " " & txtLastName.Text
        ' An empty string is what gets inserted at PiSourceAddress when the host has no IPv4
        ' address.
        Dim localIP As String = String.Empty
        Dim strHostName As String = Dns.GetHostName()
        ' The host name is resolved through DNS. Each matching address overwrites localIP, so the
        ' last IPv4 (InterNetwork) entry in AddressList wins and IPv6 entries are skipped.
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(strHostName)
        For Each hostAddress As System.Net.IPAddress In hostEntry.AddressList
            If (hostAddress.AddressFamily = AddressFamily.InterNetwork) Then
                localIP = hostAddress.ToString()
            End If
        Next
        ' Here strAY is inserted as is, while both acknowledgement methods Trim it first.
        bookmarksNavigator.MoveToBookmark("AY")
        bookmarksNavigator.InsertText(strAY).ApplyCharacterFormat(wordCharFormat)

        ' The same fullName string fills both the PIName and PIVName bookmarks.
        bookmarksNavigator.MoveToBookmark("PIName")
        bookmarksNavigator.InsertText(fullName).ApplyCharacterFormat(wordCharFormat)

        ' The PAN is written twice, here and at PIVACCNo, and the acknowledgement number also
        ' appears twice (PIAckNo and PIVAckNo).
        bookmarksNavigator.MoveToBookmark("PIPAN")
        bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIFilled")
        bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIFormNo")
        ' The form label is fixed text, not read from any control.
        bookmarksNavigator.InsertText("ITR - 1").ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIAckNo")
        bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIVName")
        bookmarksNavigator.InsertText(fullName).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PISon")
        bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIVAckNo")
        bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIVCapacity")
        bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PIVACCNo")
        bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wordCharFormat)

        ' DateString is the Visual Basic current system date in mm-dd-yyyy form, so the submission
        ' date is the day the document is generated, not a date taken from the form.
        bookmarksNavigator.MoveToBookmark("PIDtOfSubmission")
        bookmarksNavigator.InsertText(DateString).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("PiSourceAddress")
        bookmarksNavigator.InsertText(localIP).ApplyCharacterFormat(wordCharFormat)

        ' The ITRWord folder under the startup path must already exist for the save to succeed.
        ' Saving again for the same PAN and strFY replaces the earlier file.
        wordDocument.Save(Application.StartupPath & "\ITRWord\" & "ITR-V-" & txtPAN.Text & " " & "FY " & strFY.ToString & ".docx")

        ' This path must match the save path character for character. Starting a .docx path opens
        ' it in the application the shell associates with that file type.
        Process.Start(Application.StartupPath & "\ITRWord\" & "ITR-V-" & txtPAN.Text & " " & "FY " & strFY.ToString & ".docx")

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the acknowledgement for an ordinary return. Unlike ITR_V_Word, it has no PAN check
    ''' and does not change the cursor.
    ''' </summary>
    Private Sub AcknowledgementPreview()
        'Load the Word template document

        Dim wordReportPath As String = Application.StartupPath & "\Report\" & "Acknowledgement20"

        ' The template path has no extension and is loaded as Docx, the same pattern the other two
        ' methods use.
        Dim wordDocument As WordDocument = New WordDocument(Application.StartupPath & "\Report\" & "Acknowledgement20", FormatType.Docx)
        'Get the bookmarks from Word template

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(wordDocument)
        Dim wordCharFormat As WCharacterFormat = New WCharacterFormat(wordDocument)
        Dim wordCharFormatBack As WCharacterFormat = New WCharacterFormat(wordDocument)

        'Apply font style and font size to the text of the bookmark
        wordCharFormat.Bold = True
        wordCharFormat.FontSize = 9
        wordCharFormat.FontName = "Times New Roman"

        ' Both the AY and FY bookmarks receive the trimmed strAY value.
        bookmarksNavigator.MoveToBookmark("AY")
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FY")
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        ' Trim removes only outer spaces, so an empty middle name leaves two inner spaces; e.g.
        ' "Asha", "", "Rao" becomes "Asha  Rao".
        bookmarksNavigator.MoveToBookmark("ReceivedWithanks")
        bookmarksNavigator.InsertText(Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)).ApplyCharacterFormat(wordCharFormat)

        ' The three separate name bookmarks get the raw box values, so an empty middle name leaves
        ' its bookmark blank.
        bookmarksNavigator.MoveToBookmark("FirstName")
        bookmarksNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("MiddleName")
        bookmarksNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("LastName")
        bookmarksNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FormNumber")
        ' This fixed form label is identical in both acknowledgement methods.
        bookmarksNavigator.InsertText("ITRNo.1U(SAHAJ)").ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Status")
        bookmarksNavigator.InsertText("Individual").ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("filed_us")
        bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("eAckNo")
        bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wordCharFormat)

        ' The PAN is split into ten single-character boxes. Mid returns an empty string when the
        ' start is past the end, so an 8-character PAN fills PAN1 to PAN8 and leaves PAN9 and
        ' PAN10 empty, and characters after the tenth are dropped.
        bookmarksNavigator.MoveToBookmark("PAN1")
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


        ' The four address boxes map in order to the building, premises, road and locality
        ' bookmarks.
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


        ' The PIN is split the same way as the PAN, into six boxes, one character each. A shorter
        ' value leaves the trailing boxes empty.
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

        ' The IP lookup matches ITR_V_Word: the last IPv4 address of the host wins, and the value
        ' is empty if the host has none.
        Dim localIP As String = String.Empty
        Dim strHostName As String = Dns.GetHostName()
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(strHostName)
        For Each hostAddress As System.Net.IPAddress In hostEntry.AddressList
            If (hostAddress.AddressFamily = AddressFamily.InterNetwork) Then
                localIP = hostAddress.ToString()
            End If
        Next

        ' AckDate takes whatever text the masked date box returns, so its layout comes from that
        ' control's mask.
        bookmarksNavigator.MoveToBookmark("AckDate")
        bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("IPAddress")
        bookmarksNavigator.InsertText(localIP).ApplyCharacterFormat(wordCharFormat)


        ' AckPan comes from the verification PAN box, not from txtPAN, so the two can differ.
        bookmarksNavigator.MoveToBookmark("AckPan")
        bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("VerifiedPerson")
        bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wordCharFormat)

        ' Ack1b through Ack1h copy the box text exactly as typed, with no numeric conversion.
        bookmarksNavigator.MoveToBookmark("Ack1b")
        bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Ack1e")
        bookmarksNavigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Ack1f")
        bookmarksNavigator.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Ack1g")
        bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("Ack1h")
        bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(wordCharFormat)

        ' Val treats blank or non-numeric text as 0. A payable amount takes precedence over a
        ' refund even when both are positive. Payable "1500" gives "(+)1500", payable "0" with
        ' refund "200" gives "(-)200", and both zero or blank give "0".
        If Val(txtTaxPayable.Text) > 0 Then
            bookmarksNavigator.MoveToBookmark("Ack1i")
            bookmarksNavigator.InsertText("(+)" & txtTaxPayable.Text).ApplyCharacterFormat(wordCharFormat)
        ElseIf Val(txtRefund.Text) > 0 Then
            bookmarksNavigator.MoveToBookmark("Ack1i")
            bookmarksNavigator.InsertText("(-)" & txtRefund.Text).ApplyCharacterFormat(wordCharFormat)
        Else
            bookmarksNavigator.MoveToBookmark("Ack1i")
            bookmarksNavigator.InsertText("0").ApplyCharacterFormat(wordCharFormat)
        End If

        ' The file name is the PAN followed directly by the first four characters of strAY, then
        ' "Ack.docx", with no separator. AcknowledgementPreviewU saves to the same name, so
        ' whichever runs last replaces the other's file.
        wordDocument.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")

        Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")
    End Sub
    ''' <summary>
    ''' Builds the acknowledgement from the Acknowledgement20U template. Everything down to
    ''' VerifiedPerson repeats AcknowledgementPreview, and only the Ack bookmarks take different
    ''' sources.
    ''' </summary>
    Private Sub AcknowledgementPreviewU()
        'Load the Word template document

        Dim wordReportPath As String = Application.StartupPath & "\Report\" & "Acknowledgement20U"

        ' The Acknowledgement20U template must contain an Ack1b1 bookmark, which the other
        ' acknowledgement template is not asked for.
        Dim wordDocument As WordDocument = New WordDocument(Application.StartupPath & "\Report\" & "Acknowledgement20U", FormatType.Docx)
        'Get the bookmarks from Word template

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(wordDocument)
        Dim wordCharFormat As WCharacterFormat = New WCharacterFormat(wordDocument)
        Dim wordCharFormatBack As WCharacterFormat = New WCharacterFormat(wordDocument)

        'Apply font style and font size to the text of the bookmark
        wordCharFormat.Bold = True
        wordCharFormat.FontSize = 9
        wordCharFormat.FontName = "Times New Roman"

        bookmarksNavigator.MoveToBookmark("AY")
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("FY")
        bookmarksNavigator.InsertText(Trim(strAY)).ApplyCharacterFormat(wordCharFormat)

        bookmarksNavigator.MoveToBookmark("ReceivedWithanks")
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

        Dim localIP As String = String.Empty
        Dim strHostName As String = Dns.GetHostName()
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(strHostName)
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

        ' From here on, no character format is applied, so these values keep whatever formatting
        ' the template has at each bookmark rather than bold 9-point Times New Roman.
        bookmarksNavigator.MoveToBookmark("Ack1b")
        bookmarksNavigator.InsertText(txtITRUTotIncPartBTI.Text)

        bookmarksNavigator.MoveToBookmark("Ack1b1")   'TotalIncomeInLastValidReturn
        bookmarksNavigator.InsertText(txtITRUtotInconLastValidRet.Text)

        bookmarksNavigator.MoveToBookmark("Ack1e")
        ' CStr(Val(...)) normalises the text. A blank box becomes "0", "12.50" becomes "12.5", and
        ' "1,500" becomes "1" because Val stops at the first character it cannot read as part of a
        ' number.
        bookmarksNavigator.InsertText(CStr(Val(txtITRUAggTaxLiaRefundNotIssue.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1f")
        ' Ack1f and Ack1i are inserted as raw text, so a blank box leaves the bookmark empty
        ' instead of showing 0.
        bookmarksNavigator.InsertText(txtITRUAddiTaxLia.Text)

        bookmarksNavigator.MoveToBookmark("Ack1g")
        ' The net amount is normalised with Val the same way as Ack1e.
        bookmarksNavigator.InsertText(CStr(Val(txtITRUNetAmtPayable.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1h")
        ' The Ack1h value is normalised the same way, so a blank box prints as "0".
        bookmarksNavigator.InsertText(CStr(Val(txtITRUTax140B.Text)))

        bookmarksNavigator.MoveToBookmark("Ack1i")
        ' Unlike the ordinary acknowledgement, Ack1i gets no "(+)" or "(-)" sign prefix and no
        ' choice between payable and refund.
        bookmarksNavigator.InsertText(txtITRUTaxDue.Text)

        ' The save and open paths are identical to AcknowledgementPreview's. The file is
        ' overwritten if it already exists, and the ITRWord folder must be present.
        wordDocument.Save(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")

        Process.Start(Application.StartupPath & "\ITRWord\" & txtPAN.Text & Strings.Left(strAY, 4).ToString & "Ack.docx")
    End Sub
#End Region
End Class
