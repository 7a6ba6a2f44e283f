' Stores, lists, reloads and pre-fills tax challans of type 281 for the current assessee and
' assessment year, keeping the data in the shared fields dt, dr, StrSql, blnAddNew and
' lnChallanId. Picking an entry in cboAssessList sets lnChallanId, and LoadChallanComboWise then
' reads that row into the controls. Save then writes the controls back to that row or to a new
' one. New clears the entry controls and sets blnAddNew so the next Save inserts. EPayment drives
' an Internet Explorer window, copying form values into the online payment page's "tax281" form.
#Region "Imports"
Imports Excel = Microsoft.Office.Interop.Excel
Imports DITRetuns
Imports SHDocVw
#End Region
Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ER
        Dim strCaption As String = Nothing

        ' The lookup runs only when txtDate holds a valid date; otherwise dt and blnAddNew keep
        ' whatever earlier calls left in them.
        If IsDate(Me.txtDate.Text) Then  'to check new challan no paid in same date
            ' The match is on lnChallanId, so an id of 0 set by New finds an existing row only if
            ' one has that id.
            StrSql = "SELECT * from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strChallanAY.ToString & "' and  ChallanNo='281' and ChallanId=" & lnChallanId.ToString & ""
            dt = GetTable(StrSql)
            If dt.Rows.Count = 0 Then
                blnAddNew = True
            Else
                ' Answering No forces an insert even though a matching row exists, which yields a
                ' second challan entry.
                If MsgBox("Overwrite the changes to existing challan of the same date ?" & vbNewLine & "Yes - To overwrite in same challan " & vbNewLine & " No - To create new challan entry", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    If dt.Rows.Count = 0 Then
                        blnAddNew = True
                    End If
                Else
                    blnAddNew = True
                End If
            End If
        End If

        ' When updating, the first matching row is edited in place, so no Rows.Add is needed
        ' later.
        If blnAddNew = False Then
            dr = dt.Rows(0)
        Else
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strChallanAY.ToString
        End If
        ' These assignments repeat the new-row ones so that updated rows get them too.
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strChallanAY.ToString
        dr("AssesseeName") = txtName.Text
        dr("ChallanNo") = "281"
        ' The date is stored as the textbox text, exactly as typed.
        dr("ChallanDate") = txtDate.Text

        ' TaxApplicable is "8" for company and "9" for non-company; LoadChallanComboWise maps the
        ' same codes back to the radio buttons.
        If rdoCompany.Checked = True Then dr("TaxApplicable") = "8"
        If rdoNonComp.Checked = True Then dr("TaxApplicable") = "9"
        dr("TypeOfPayment") = cboPaymentNature.Text
        If rdoTDS1.Checked = True Then
            dr("TypeOfTDS") = "1"
            strCaption = "TDS(Payer)"
        Else
            dr("TypeOfTDS") = "2"
            strCaption = "TDS(Regular Assessment)"
        End If
        ' Val reads leading digits and returns 0 for blank text, so "1500abc" saves as 1500 and ""
        ' saves as 0.
        dr("IncomeTax") = Val(txtIncomeTax.Text)
        dr("Surcharge") = Val(txtSurcharge.Text)
        dr("EducationCess") = Val(txtEducationCess.Text)
        dr("Interest") = Val(txtInterest.Text)
        dr("Penalty") = Val(txtPenalty.Text)
        dr("Other") = Val(txtOther.Text)
        dr("Total") = Val(txtTotal.Text)
        dr("ChqNo") = txtcheque.Text
        dr("ChqDate") = mskChqDate.Text
        dr("Fees") = Val(txtFeeUs234E.Text)
        dr("DrawnOnBank") = cboDrawn.Text
        dr("City") = cboTown.Text
        dr("BankName") = cboBankName.Text
        dr("BankBranchName") = cboBranch.Text
        dr("BSRCode") = txtBSRCode.Text
        dr("DateOfPayment") = txtPaymentDate.Text
        dr("ChallanSrNo") = txtChallanSrNo.Text

        ' Only a new row is added; an edited row is already in dt and is written by UpdateDataSet.
        If blnAddNew = True Then
            dt.Rows.Add(dr)
        End If
        ' StrSql still holds the select used to fill dt, and it is passed with the table to
        ' UpdateDataSet.
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully.")
        ' Rebuilds the picker so a new or changed challan shows up at once.
        FillCboAssesseeList()
ExitHandler:
        Exit Sub
' Any runtime error skips the save message and list refresh, logs the method name and exits.
ER:
        LogError("frmChallan281 - btnSave_Click")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Fills cboAssessList with one entry per saved 281 challan, ordered by ChallanId, in the form
    ''' AY|ChallanDate|TDS caption|Total|ChallanID. cboAssessList_SelectedIndexChanged relies on
    ''' this field order.
    ''' </summary>
    Private Sub FillCboAssesseeList()
        On Error GoTo ER
        Dim strCaption As String = Nothing
        dt = New DataTable
        cboAssessList.Items.Clear()
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strChallanAY.ToString & "' and ChallanNo='281' order by ChallanId"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' TypeOfTDS "1" and "2" turn into the same captions btnSave uses; any other value
                ' keeps the caption from the previous row.
                If dt.Rows(i)("TypeOfTDS").ToString = "1" Then
                    strCaption = "TDS(Payer)"
                ElseIf dt.Rows(i)("TypeOfTDS").ToString = "2" Then
                    strCaption = "TDS(Regular Assessment)"
                End If
                ' Example entry: "2021-22|01/04/2021|TDS(Payer)|5000|7", where the last field is
                ' the challan id read back on selection.
                cboAssessList.Items.Add(dt.Rows(i)("AY").ToString & "|" & dt.Rows(i)("ChallanDate").ToString & "|" & strCaption.ToString & "|" & dt.Rows(i)("Total").ToString & "|" & dt.Rows(i)("ChallanID").ToString)
            Next
        End If
ExitHandler:
        Exit Sub
ER:
        LogError("frmChallan281 - FillCboAssesseeList()")
        ReportErrors()
        Resume ExitHandler
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens a visible, full-screen browser window on the payment page and triggers the page's own
    ''' sendRequest(281) script. It waits for the page to finish, then fills the tax281 form from
    ''' the controls. On Error Resume Next means a missing form element or failed assignment is
    ''' skipped and the rest still run.
    ''' </summary>
    Private Sub EPayment()
        Dim objIE As New SHDocVw.InternetExplorer
        Dim Tax_Type As String
        On Error Resume Next
        objIE.Visible = True
        objIE.AddressBar = False
        objIE.Width = My.Computer.Screen.WorkingArea.Width
        objIE.Height = My.Computer.Screen.WorkingArea.Height

        objIE.Navigate("https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp")

        ' DoEvents keeps the form responsive while polling until the page reports complete and not
        ' busy.
        Do While objIE.ReadyState <> tagREADYSTATE.READYSTATE_COMPLETE
            Application.DoEvents()
        Loop
        Do While objIE.Busy
            Application.DoEvents()
        Loop

        ' Navigating to a javascript: address runs the script inside the loaded page instead of
        ' leaving it.
        objIE.Navigate("javascript:sendRequest(281)")
        Do While objIE.Busy
            Application.DoEvents()
        Loop

        Do While objIE.ReadyState <> tagREADYSTATE.READYSTATE_COMPLETE
            Application.DoEvents()
        Loop

        Tax_Type = ""
        'validation start
        If rdoTDS1.Checked = True Then
            Tax_Type = "200"
        ElseIf rdoTDS2.Checked = True Then
            Tax_Type = "400"
        End If

        Do While objIE.Busy
            Application.DoEvents()
        Loop
        Do While objIE.ReadyState <> tagREADYSTATE.READYSTATE_COMPLETE
        Loop


        ' MajorHead is a radio group: index 0 is set for company, index 1 otherwise, and each gets
        ' its value before being checked.
        If rdoCompany.Checked = True Then
            objIE.Document.Forms("tax281").elements("MajorHead")(0).Value = "0020"
            objIE.Document.Forms("tax281").elements("MajorHead")(0).Checked = True

        Else
            objIE.Document.Forms("tax281").elements("MajorHead")(1).Value = "0021"
            objIE.Document.Forms("tax281").elements("MajorHead")(1).Checked = True

        End If


        If Tax_Type = "200" Then
            objIE.Document.Forms("tax281").elements("MinorHead")(0).Value = Tax_Type
            objIE.Document.Forms("tax281").elements("MinorHead")(0).Checked = True

        Else
            objIE.Document.Forms("tax281").elements("MinorHead")(1).Value = Tax_Type
            objIE.Document.Forms("tax281").elements("MinorHead")(1).Checked = True
        End If

        objIE.Document.Forms("tax281").elements("TAN").Value = txtTAN.Text
        objIE.Document.Forms("tax281").elements("Add_Line1").Value = txtAddress1.Text
        objIE.Document.Forms("tax281").elements("Add_Line2").Value = txtAddress2.Text
        objIE.Document.Forms("tax281").elements("Add_Line3").Value = txtAddress3.Text
        objIE.Document.Forms("tax281").elements("Add_Line4").Value = txtAddress4.Text
        objIE.Document.Forms("tax281").elements("Add_Line5").Value = txtAddress5.Text
        objIE.Document.Forms("tax281").elements("Add_PIN").Value = txtPIN.Text

        ' Add_State is first set to the encoded state as given and then set again below to that
        ' code minus one; the later assignment is the one that remains.
        objIE.Document.Forms("tax281").elements("Add_State").SelectedIndex = EncodeStateForEpayment2(cboState.Text)

        objIE.Document.Forms("tax281").elements("Add_EMAIL").Value = txtEmailID.Text
        objIE.Document.Forms("tax281").elements("Add_MOBILE").Value = txtMobileNo.Text


        objIE.Document.Forms("tax281").elements("Add_State").SelectedIndex = Val(EncodeStateForEpayment2(cboState.Text)) - 1


        ' Only the first three characters of the payment nature are encoded; text shorter than
        ' three characters raises an error here, which Resume Next skips.
        If cboPaymentNature.Text <> String.Empty Then objIE.Document.Forms("tax281").elements("NaturePayment").Value = EncodeNatureOfPayment(cboPaymentNature.Text.Substring(0, 3))
        Dim strVal As String
        ' The page text is searched for "2021-22" to choose how the assessment-year index is
        ' applied.
        strVal = objIE.Document.Body.innertext
        If InStr(1, strVal, "2021-22", CompareMethod.Text) > 0 Then
            ' Example: if GetChallanAYIndex returns 3, index 3 is used when the page lists
            ' "2021-22" and index 2 when it does not; when it does not and cboAY is "2021-2022",
            ' no year is selected.
            objIE.Document.Forms("tax281").elements("AssessYear").SelectedIndex = GetChallanAYIndex(cboAY.Text)
        Else
            If cboAY.Text <> "2021-2022" Then
                objIE.Document.Forms("tax281").elements("AssessYear").SelectedIndex = GetChallanAYIndex(cboAY.Text) - 1
            End If
        End If

    End Sub
    ''' <summary>
    ''' Passes the challan type, the browser name, and the TAN and PAFax of the first dtAssessee row
    ''' to QuickLinkUtility.Quicklinks; dtAssessee must hold at least one row.
    ''' </summary>
    Private Sub picCrome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCrome.Click
        Dim obj As New QuickLinkUtility
        obj.Quicklinks("281", "Chrome", dtAssessee.Rows(0)("TAN").ToString, dtAssessee.Rows(0)("PAFax").ToString)
    End Sub

    ''' <summary>
    ''' Sets blnAddNew and resets lnChallanId to 0 so the next Save inserts. Fee, payment date,
    ''' serial number and the radio buttons keep their current values.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        blnAddNew = True

        txtDate.Text = Format(Date.Now, "dd/MM/yyyy")
        txtIncomeTax.Text = ""
        txtSurcharge.Text = ""
        txtEducationCess.Text = ""
        txtInterest.Text = ""
        txtPenalty.Text = ""
        txtOther.Text = ""
        txtTotal.Text = ""
        txtcheque.Text = ""
        mskChqDate.Text = ""
        cboDrawn.Text = ""
        cboTown.Text = ""
        cboBankName.Text = ""
        cboBranch.Text = ""
        txtBSRCode.Text = ""
        lnChallanId = 0

    End Sub

    ''' <summary>
    ''' Splits the selected entry built by FillCboAssesseeList on "|" and takes the challan id from
    ''' the fifth field, so the text must keep all five parts. Only lnChallanId affects the reload;
    ''' the other parsed values are local.
    ''' </summary>
    Private Sub cboAssessList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAssessList.SelectedIndexChanged
        On Error GoTo ER

        Dim strItems As String = Nothing
        Dim strTDS As String = Nothing
        Dim strAY As String = Nothing
        Dim strDate As String = Nothing
        Dim strCat As String = Nothing

        Dim Arr() As String
        strItems = Me.cboAssessList.Text
        Arr = strItems.Split(CChar("|"))
        strAY = Trim(Arr(0))
        strDate = Trim(Arr(1))
        ' CInt fails on a non-numeric id, and the error handler then logs it without reloading.
        lnChallanId = CInt(Trim(Arr(4)))

        If Trim(Arr(2)) = "TDS(Payer)" Then
            strTDS = "1"
        Else
            strTDS = "2"
        End If

        strCat = Trim(Arr(3))
        LoadChallanComboWise()
ExitHandler:
        Exit Sub
ER:
        LogError("frmChallan281 - cboAssessList_SelectedIndexChanged")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Reloads the controls from the row matching the assessee, year and lnChallanId; when no row
    ''' matches, the controls are left unchanged.
    ''' </summary>
    Private Sub LoadChallanComboWise()
        On Error GoTo ER

        dt = New DataTable
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strChallanAY.ToString & "' and ChallanID=" & lnChallanId.ToString & " and ChallanNo='281'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtDate.Text = dt.Rows(0)("ChallanDate").ToString
            ' The row values are compared with the codes btnSave writes; a value other than "8" or
            ' "9" leaves both radios as they were.
            If dt.Rows(0)("TaxApplicable") = "8" Then rdoCompany.Checked = True
            If dt.Rows(0)("TaxApplicable") = "9" Then rdoNonComp.Checked = True
            cboPaymentNature.Text = dt.Rows(0)("TypeOfPayment").ToString
            If dt.Rows(0)("TypeOfTDS").ToString = "1" Then
                rdoTDS1.Checked = True
            ElseIf dt.Rows(0)("TypeOfTDS").ToString = "2" Then
                rdoTDS2.Checked = True
            End If
            txtIncomeTax.Text = dt.Rows(0)("IncomeTax").ToString
            txtSurcharge.Text = dt.Rows(0)("Surcharge").ToString
            txtEducationCess.Text = dt.Rows(0)("EducationCess").ToString
            txtInterest.Text = dt.Rows(0)("Interest").ToString
            txtPenalty.Text = dt.Rows(0)("Penalty").ToString
            txtOther.Text = dt.Rows(0)("Other").ToString
            txtFeeUs234E.Text = dt.Rows(0)("Fees").ToString
            txtTotal.Text = dt.Rows(0)("Total").ToString
            cboTown.Text = dt.Rows(0)("City").ToString
            cboBankName.Text = dt.Rows(0)("BankName").ToString
            cboBranch.Text = dt.Rows(0)("BankBranchName").ToString
            txtBSRCode.Text = dt.Rows(0)("BSRCode").ToString
            txtPaymentDate.Text = dt.Rows(0)("DateOfPayment").ToString
            txtChallanSrNo.Text = dt.Rows(0)("ChallanSrNo").ToString
            txtcheque.Text = dt.Rows(0)("ChqNo").ToString
            mskChqDate.Text = dt.Rows(0)("ChqDate").ToString
            cboDrawn.Text = dt.Rows(0)("DrawnOnBank").ToString

        End If
ExitHandler:
        Exit Sub
ER:
        LogError("frmChallan281 - LoadChallanComboWise()")
        ReportErrors()
        Resume ExitHandler
    End Sub

End Class
