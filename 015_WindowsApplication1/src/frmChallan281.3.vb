' Fills and shows a Crystal Reports challan form from the values entered on this form, either in
' the preview viewer with user-set margins or through the separate print form, and handles the
' bank lookup, deletion and payment-link actions around it. PopulateData is the shared step:
' btnPreview_Click and btnPrint_Click both load the same report file and pass it in before showing
' their target form. The assessment-year combo drives the form's state. Choosing a year clears the
' payment-nature choice, records the year in strChallanAY and refreshes the assessee list, and the
' payment-nature handler then rejects codes that do not suit the year.
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the challan row that btnDelete_Click removes.
    ''' </summary>
    Dim lnChallanId As Integer
    ''' <summary>
    ''' Holds the assessment year last chosen in cboAY, set before the assessee list is refilled.
    ''' </summary>
    Dim strChallanAY As String

    ''' <summary>
    ''' Rebuilds the bank-name list from the distinct col1 values of Master rows whose col3 equals
    ''' the chosen town, escaping the town text before it goes into the SQL. Any error is passed to
    ''' ReportErrors and the handler leaves through L0.
    ''' </summary>
    Private Sub cboTown_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTown.SelectedIndexChanged
        On Error GoTo L1

        ' Clearing both the text and the items first means a town with no matching rows leaves an
        ' empty list rather than the previous town's banks.
        cboBankName.Text = ""
        cboBankName.Items.Clear()
        StrSql = "Select DISTINCT(col1) From Master where col3='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboTown.Text) & "'"

        Dim dt = New DataTable
        dt = Connect.GetTable(StrSql)

        For i = 0 To dt.Rows.Count - 1
            cboBankName.Items.Add(dt.Rows(i)(0).ToString)
        Next
L0:
        Exit Sub
L1:
        ReportErrors("frmChallan281 - cboTown_SelectedIndexChanged", Err)
        Resume L0
    End Sub

    Private Sub btnClose_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDelete_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDelete_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnePayment_MouseHover(sender As System.Object, e As System.EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnePayment_MouseLeave(sender As System.Object, e As System.EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnNew_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnNew.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnNew_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnNew.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Loads the report into the shared ReportToPreview rather than a local variable and sets
    ''' strFormToPrint so frmPrint can tell which challan it holds; unlike preview, no margins are
    ''' saved or applied here.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Cursor = Cursors.WaitCursor

        ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Challan281.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\Challan281.rpt", OpenReportMethod.OpenReportByDefault)

        PopulateData(ReportToPreview)
        strFormToPrint = "Challan281"
        frmPrint.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Saves the top and left offsets as application settings so they persist, then fills a fresh
    ''' local report and hands it to the preview viewer.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click


        Cursor = Cursors.WaitCursor

        'Store Left Top Values
        AddUpdateApplicationSetting("Challan281Top", updwnTop.Value)
        AddUpdateApplicationSetting("Challan281Left", updwnLeft.Value)

        Dim ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Challan281.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\Challan281.rpt", OpenReportMethod.OpenReportByDefault)

        PopulateData(ReportToPreview)
        frmReportPreview.CrystalReportViewer1.ReportSource = ReportToPreview

        'Print Form With Left Top Value
        Dim pm As PageMargins
        ' Crystal page margins are in twips, about 56.7 per millimetre, so an offset of 10 in the
        ' up-down control becomes 567 twips.
        pm.leftMargin = (Val(updwnLeft.Value) * 56.7)
        pm.topMargin = (Val(updwnTop.Value) * 56.7)

        ReportToPreview.PrintOptions.ApplyPageMargins(pm)

        ' The flag is raised only around Show so the preview form can read it while opening, then
        ' reset so later previews are unaffected.
        notShowBulkExport = True
        frmReportPreview.Show()
        notShowBulkExport = False

        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Copies form values into the report text objects named in each SetCrText call. Because of On
    ''' Error Resume Next, a failing call is skipped and the remaining fields are still filled.
    ''' </summary>
    Private Sub PopulateData(ByRef ReportToPreview As ReportClass)

        On Error Resume Next
        Dim strAddress As String, strTotalInWords As String
        SetCrText(ReportToPreview, "txtFileNo", frmAssesseeIndex.txtFileNo.Text)
        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)

        ' The same marker character goes into whichever box matches the selected deductee type,
        ' and the payer-account caption follows that choice; if neither option is checked, both
        ' boxes stay blank.
        If rdoCompany.Checked = True Then
            SetCrText(ReportToPreview, "txtCompanies", ChrW(252))
            SetCrText(ReportToPreview, "txtPayerOnAccount", "Company Deductees")
        End If
        If rdoNonComp.Checked = True Then
            SetCrText(ReportToPreview, "txtNonCompanies", ChrW(252))
            SetCrText(ReportToPreview, "txtPayerOnAccount", "Non-Company Deductees")
        End If

        SetCrText(ReportToPreview, "txtTAN", txtTAN.Text)
        SetCrText(ReportToPreview, "txtAssYear", cboAY.Text)
        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtName", txtName.Text)

        'Address
        strAddress = txtAddress1.Text & " " & txtAddress2.Text & " " & txtAddress3.Text & " " & txtAddress4.Text & _
            " " & txtAddress5.Text & " " & cboState.Text & " " & txtPIN.Text
        SetCrText(ReportToPreview, "txtAddress1", strAddress)

        SetCrText(ReportToPreview, "txtTelNo", txtMobileNo.Text)

        ' The section code is the leading characters of the payment-nature text: three for years
        ' that sort before the threshold string and four from it onward. This is a string
        ' comparison, which orders correctly only because every year text has the same shape.
        If cboPaymentNature.Text <> "" Then
            If (cboAY.Text < "2027-28") Then
                SetCrText(ReportToPreview, "txtCode", cboPaymentNature.Text.Substring(0, 3))
            Else
                SetCrText(ReportToPreview, "txtCode", cboPaymentNature.Text.Substring(0, 4))
            End If
        End If

        SetCrText(ReportToPreview, "txtTANBarCode", txtTAN.Text)
        SetCrText(ReportToPreview, "txtBCTAN", txtTAN.Text)

        ' Marks the box for whichever TDS option is selected; neither is marked if neither is
        ' checked.
        If rdoTDS1.Checked = True Then
            SetCrText(ReportToPreview, "txttds200", ChrW(252))
        End If
        If rdoTDS2.Checked = True Then
            SetCrText(ReportToPreview, "txttds400", ChrW(252))
        End If

        SetCrText(ReportToPreview, "txtIncomeTax", txtIncomeTax.Text)
        SetCrText(ReportToPreview, "txtFees", txtFeeUs234E.Text)
        SetCrText(ReportToPreview, "txtSC", txtSurcharge.Text)
        SetCrText(ReportToPreview, "txtEduCess", txtEducationCess.Text)
        SetCrText(ReportToPreview, "txtInterest", txtInterest.Text)
        SetCrText(ReportToPreview, "txtPenalty", txtPenalty.Text)
        SetCrText(ReportToPreview, "txtOthers", txtOther.Text)
        SetCrText(ReportToPreview, "txtTotal", txtTotal.Text)

        ' Splits the whole-rupee total into Indian place groups (crores, lakhs, thousands,
        ' hundreds, tens, units) and writes each group to its own boxes, with "--" for an empty
        ' group except crores, which stay blank. Example: 12345678 gives crores 1, lakhs 23,
        ' thousands 45, hundreds 6, tens 7, units 8.
        If Val(txtTotal.Text) > 0 Then
            Dim k1 As Long, n As Integer, k As Double
            Dim TotalAmt As Long
            ' CLng rounds a fractional total to a whole number, so paise never reach the word
            ' boxes.
            TotalAmt = CLng(Val(txtTotal.Text))
            'In Crores
            k = TotalAmt / 10000000
            k1 = Int(k)
            If k1 > 0 Then
                strTotalInWords = AmtPartToWords(k1)
                ' When the words for a group contain a space, the first word goes to the "1" box
                ' and the rest to the "2" box; a single word fills only the "1" box.
                n = InStr(1, strTotalInWords, " ", 1)
                If n <> 0 Then
                    SetCrText(ReportToPreview, "txtCrores1", Microsoft.VisualBasic.Left(strTotalInWords, n - 1))
                    SetCrText(ReportToPreview, "txtCrores2", Mid(strTotalInWords, n + 1))
                Else
                    SetCrText(ReportToPreview, "txtCrores1", strTotalInWords)
                End If
            End If
            'In Lacs
            TotalAmt = TotalAmt - (k1 * 10000000)
            k = TotalAmt / 100000
            k1 = Int(k)
            If k1 > 0 Then
                strTotalInWords = AmtPartToWords(k1)
                n = InStr(1, strTotalInWords, " ", 1)
                If n <> 0 Then
                    SetCrText(ReportToPreview, "txtLacs1", Microsoft.VisualBasic.Left(strTotalInWords, n - 1))
                    SetCrText(ReportToPreview, "txtLacs2", Mid(strTotalInWords, n + 1))
                Else
                    SetCrText(ReportToPreview, "txtLacs1", strTotalInWords)
                End If
            Else
                SetCrText(ReportToPreview, "txtLacs1", "--")
            End If

            ' Each subtraction must use k1 before it is recomputed for the next smaller place;
            ' reordering these lines would leave the wrong remainder.
            TotalAmt = TotalAmt - (k1 * 100000)

            'Thousands
            k = TotalAmt / 1000
            k1 = Int(k)
            If k1 > 0 Then
                strTotalInWords = AmtPartToWords(k1)
                n = InStr(1, strTotalInWords, " ", 1)
                If n <> 0 Then
                    SetCrText(ReportToPreview, "txtThousand1", Microsoft.VisualBasic.Left(strTotalInWords, n - 1))
                    SetCrText(ReportToPreview, "txtThousand2", Mid(strTotalInWords, n + 1))
                Else
                    SetCrText(ReportToPreview, "txtThousand1", strTotalInWords)
                End If
            Else
                SetCrText(ReportToPreview, "txtThousand1", "--")
            End If

            TotalAmt = TotalAmt - (k1 * 1000)
            'Hundred
            k = TotalAmt / 100
            k1 = Int(k)
            If k1 > 0 Then
                SetCrText(ReportToPreview, "txthundred", AmtPartToWords(k1))
            Else
                SetCrText(ReportToPreview, "txthundred", "--")
            End If

            TotalAmt = TotalAmt - (k1 * 100)
            ' The tens digit is passed alone, so 70 is sent as 7; the report field is expected to
            ' show a single digit.
            k = TotalAmt / 10
            k1 = Int(k)
            If k1 > 0 Then
                SetCrText(ReportToPreview, "txtTen", AmtPartToWords(k1))
            Else
                SetCrText(ReportToPreview, "txtTen", "--")
            End If

            TotalAmt = TotalAmt - (k1 * 10)
            ' What remains is the units digit, 0 to 9.
            If TotalAmt > 0 Then
                SetCrText(ReportToPreview, "txtUnit", AmtPartToWords(TotalAmt))
            Else
                SetCrText(ReportToPreview, "txtUnit", "--")
            End If
        End If

        SetCrText(ReportToPreview, "txtChequeNo", txtcheque.Text)
        ' An untouched masked date holds only its placeholder, which is sent as blank instead.
        SetCrText(ReportToPreview, "txtChqDate", IIf(mskChqDate.Text <> "__/__/____", mskChqDate.Text, ""))
        SetCrText(ReportToPreview, "txtDrawnOn", cboDrawn.Text)
        SetCrText(ReportToPreview, "txtChallanDate", txtDate.Text)


        'TotalInWord
        If txtTotal.Text <> "" Then
            ' When the total is blank, strTotalInWords is never assigned above or here, so the
            ' payer words field receives an empty value.
            strTotalInWords = AmtToWords(Val(txtTotal.Text)) & " only"
        End If

        'Payer Detail

        SetCrText(ReportToPreview, "txtPayerTAN", txtTAN.Text)
        SetCrText(ReportToPreview, "txtPayerName", txtName.Text)
        SetCrText(ReportToPreview, "txtPayerChequeNo", txtcheque.Text)

        SetCrText(ReportToPreview, "txtPayerRs", txtTotal.Text)
        SetCrText(ReportToPreview, "txtPayerInWords", strTotalInWords)
        SetCrText(ReportToPreview, "txtPayerBankName", cboDrawn.Text)
        SetCrText(ReportToPreview, "txtPayerAY", cboAY.Text)
        ' Applies the same three-or-four-character code rule to the payer counterfoil.
        If cboPaymentNature.Text <> "" Then
            If (cboAY.Text < "2027-28") Then
                SetCrText(ReportToPreview, "txtPayerCode", cboPaymentNature.Text.Substring(0, 3))
            Else
                SetCrText(ReportToPreview, "txtPayerCode", cboPaymentNature.Text.Substring(0, 4))
            End If
        End If


    End Sub
    ''' <summary>
    ''' After confirmation, deletes the challan row keyed by lnChallanId, clears the amount and
    ''' cheque fields and refills the assessee list.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If MsgBox("Are you sure want to delete Challan .", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StrSql = "Delete From Challan Where ChallanID='" & lnChallanId.ToString & "'"
            Connect.RunSql(StrSql)

            txtSurcharge.Text = ""
            txtInterest.Text = ""
            txtPenalty.Text = ""
            txtOther.Text = ""
            txtTotal.Text = ""
            txtcheque.Text = ""
            cboDrawn.Text = ""
            cboAssessList.Text = ""

            FillCboAssesseeList()

        End If

    End Sub

    ''' <summary>
    ''' Opens the challan page in the embedded browser and pumps the message loop until it has fully
    ''' loaded, then runs the page's sendRequest script for 281 and waits again before showing the
    ''' browser form. Both waits are needed because Navigate returns before the page is ready.
    ''' </summary>
    Private Sub btnWebBrowser_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        Dim strECPURL As String
        strECPURL = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"
        frmWebbrowser.WebBrowser1.ScriptErrorsSuppressed = True
        frmWebbrowser.lblChallan.Text = "281"
        frmWebbrowser.WebBrowser1.Navigate(strECPURL)

        While frmWebbrowser.WebBrowser1.IsBusy
            Application.DoEvents()
        End While
        While frmWebbrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While

        ' The script exists only after the first page finishes loading, which is why the preceding
        ' wait loops must complete first.
        frmWebbrowser.WebBrowser1.Navigate("javascript:sendRequest(281)")

        While frmWebbrowser.WebBrowser1.IsBusy
            Application.DoEvents()
        End While
        While frmWebbrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While

        frmWebbrowser.Show()
        frmWebbrowser.BringToFront()

    End Sub
    ''' <summary>
    ''' Clears the payment-nature choice first because whether a code is valid depends on the year.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAY.SelectedIndexChanged

        cboPaymentNature.SelectedIndex = -1
        strChallanAY = cboAY.Text
        FillCboAssesseeList()
    End Sub


    ''' <summary>
    ''' Unless chkNSDL is checked, passes the challan number, the browser choice, and the PAN and
    ''' e-filing password from the first dtAssessee row to QuickLinkUtility; otherwise EPayment
    ''' runs. dtAssessee must hold at least one row.
    ''' </summary>
    Private Sub picIE_Click(sender As System.Object, e As System.EventArgs) Handles picIE.Click
        If Not chkNSDL.Checked Then
            Dim objNet As New QuickLinkUtility()
            objNet.Quicklinks("281", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        Else
            EPayment()
        End If
    End Sub

    Private Sub lblSec139_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSec139.LinkClicked
        ' Opens the published list of banks for tax payments with the system's default handler.
        Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2022-11/List%20of%20banks%20for%20tax%20payments.pdf")
    End Sub

    Private Sub cboPaymentNature_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPaymentNature.SelectedIndexChanged
        ' Codes beginning with "10" are accepted only for years after the threshold, and other
        ' codes only for years up to it. On a mismatch, an error is shown and the selection is
        ' cleared.
        If cboPaymentNature.Text.StartsWith("10") And cboAY.Text <= "2026-27" Then
            ShowErrorMessage("This Section code applicable for AY 2027-28 or Tax Year 2026-27")
            cboPaymentNature.SelectedIndex = -1
        ElseIf Not cboPaymentNature.Text.StartsWith("10") And cboAY.Text > "2026-27" Then
            ShowErrorMessage("This Section code not applicable for AY 2027-28 or Tax Year 2026-27")
            cboPaymentNature.SelectedIndex = -1
        End If
    End Sub
End Class
