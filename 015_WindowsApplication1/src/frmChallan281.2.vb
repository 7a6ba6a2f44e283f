' Handles the entry screen for challan 281. It saves, lists and reloads challan rows for the
' current assessee and assessment year, fills bank branch and BSR code from a master table, and
' drives a browser window to prefill an online payment form. The methods share class-level state:
' StrSql, dt and dr hold the current query and rows, blnAddNew chooses between insert and update,
' and lnChallanId picks the challan to load. Picking an entry in cboAssessList sets lnChallanId
' before LoadChallanComboWise reads it, while btnNew resets it to zero. List entries use an
' AY|date|type|total|ID layout that the selection handler splits back apart.
Option Strict Off
Option Explicit On
Imports WindowsApplication1.Connect
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports mshtml

Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds or updates one Challan row from the form and writes it back through UpdateDataSet,
    ''' then rebuilds the list of saved challans.
    ''' </summary>
    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        Dim PaymentMode As String = Nothing
        ' The lookup for an existing row runs only when txtDate holds a valid date. Otherwise dt
        ' and blnAddNew keep whatever earlier calls left in them.
        If IsDate(txtDate.Text) Then
            ' Matches on assessee, year, challan number 281 and the current lnChallanId. After
            ' btnNew sets the ID to 0, this usually finds no row.
            StrSql = "SELECT * from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strChallanAY.ToString & "' and  ChallanNo='281' and ChallanId=" & lnChallanId.ToString & ""
            dt = GetTable(StrSql)
            If dt.Rows.Count = 0 Then
                blnAddNew = True
            Else
                ' Answering No forces a new row even though a matching challan exists, so the same
                ' date can hold several entries.
                If MsgBox("Overwrite the changes to existing challan of the same date ?" & vbNewLine & "Yes - To overwrite in same challan " & vbNewLine & " No - To create new challan entry", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If dt.Rows.Count = 0 Then blnAddNew = True
                Else
                    blnAddNew = True
                End If
            End If
        End If
        ' In update mode the first matching row is edited in place. Otherwise a detached row is
        ' created and is only added to dt further down.
        If blnAddNew = False Then
            dr = dt.Rows(0)
        Else
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strChallanAY.ToString
        End If
        ' Key columns are written on both paths, so an updated row is also restamped with the
        ' current assessee and year.
        dr.Item("AssesseeNo") = intAssesseeNo.ToString
        dr.Item("AY") = strChallanAY.ToString
        dr.Item("AssesseeName") = txtName.Text
        dr.Item("ChallanNo") = "281"
        dr.Item("ChallanDate") = txtDate.Text
        ' The stored codes come straight from the radio buttons. Company writes "8" and
        ' non-company writes "9", and LoadChallanComboWise reads the same values back.
        If rdoCompany.Checked Then dr.Item("TaxApplicable") = "8"
        If rdoNonComp.Checked Then dr.Item("TaxApplicable") = "9"
        dr.Item("TypeOfPayment") = cboPaymentNature.Text
        ' TypeOfTDS is "1" when rdoTDS1 is checked and "2" otherwise. FillCboAssesseeList turns
        ' these codes back into labels.
        If rdoTDS1.Checked Then
            dr.Item("TypeOfTDS") = "1"
            PaymentMode = "TDS(Payer)"
        Else
            dr.Item("TypeOfTDS") = "2"
            PaymentMode = "TDS(Regular Assessment)"
        End If
        ' Val reads leading digits and ignores the rest, so "1500abc" stores 1500 and blank or
        ' non-numeric text stores 0.
        dr.Item("IncomeTax") = Val(txtIncomeTax.Text)
        dr.Item("Surcharge") = Val(txtSurcharge.Text)
        dr.Item("EducationCess") = Val(txtEducationCess.Text)
        dr.Item("Interest") = Val(txtInterest.Text)
        dr.Item("Penalty") = Val(txtPenalty.Text)
        dr.Item("Other") = Val(txtOther.Text)
        ' The total is stored as typed. It is not recalculated from the component amounts.
        dr.Item("Total") = Val(txtTotal.Text)
        dr.Item("ChqNo") = txtcheque.Text
        dr.Item("ChqDate") = mskChqDate.Text
        dr.Item("Fees") = Val(txtFeeUs234E.Text)
        dr.Item("DrawnOnBank") = cboDrawn.Text
        dr.Item("City") = cboTown.Text
        dr.Item("BankName") = cboBankName.Text
        dr.Item("BankBranchName") = cboBranch.Text
        dr.Item("BSRCode") = txtBSRCode.Text
        dr.Item("DateOfPayment") = txtPaymentDate.Text
        dr.Item("ChallanSrNo") = txtChallanSrNo.Text
        ' Only a new row needs adding. An edited row is already part of dt.
        If blnAddNew = True Then
            dt.Rows.Add(dr)
        End If
        ' Passes the same SELECT along with the table, so the update matches the query that filled
        ' dt.
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully.")
        ' Refreshing the list replaces the shared dt, so dt no longer refers to the saved table
        ' after this call.
        FillCboAssesseeList()
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - btnSave_Click")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Fills cboAssessList with one entry per saved 281 challan for the assessee and year, ordered
    ''' by ChallanId.
    ''' </summary>
    Private Sub FillCboAssesseeList()
        On Error GoTo ErrHandler
        Dim type As String = Nothing
        dt = New DataTable
        cboAssessList.Items.Clear()
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strChallanAY.ToString & "' and ChallanNo='281' order by ChallanId"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' If TypeOfTDS is neither code, type keeps the previous row's label. On the first
                ' row it is still Nothing, so ToString raises and the handler ends the fill.
                If dt.Rows(i).Item("TypeOfTDS").ToString = "1" Then
                    type = "TDS(Payer)"
                ElseIf dt.Rows(i).Item("TypeOfTDS").ToString = "2" Then
                    type = "TDS(Regular Assessment)"
                End If
                ' Field order here is the contract that cboAssessList_SelectedIndexChanged depends
                ' on. For example, "2020-21|01/04/2020|TDS(Payer)|5000|12" yields ChallanID 12 at
                ' index 4.
                cboAssessList.Items.Add(dt.Rows(i).Item("AY").ToString & "|" & dt.Rows(i).Item("ChallanDate").ToString & "|" & type.ToString & "|" & dt.Rows(i).Item("Total").ToString & "|" & dt.Rows(i).Item("ChallanID").ToString)
            Next
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - FillCboAssesseeList()")
        ReportErrors()
        Resume ExitHandler
    End Sub
    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens a browser window sized to the screen's working area, loads the payment page, runs its
    ''' sendRequest(281) script and fills the tax281 form from the screen fields.
    ''' </summary>
    Private Sub EPayment()
        Dim ie As New SHDocVw.InternetExplorer
        Dim str As String, type As String
        ' Any failing statement, such as a missing form element, is skipped and filling continues
        ' with the next field.
        On Error Resume Next
        ie.Visible = True
        ie.AddressBar = False
        ie.Width = My.Computer.Screen.WorkingArea.Width
        ie.Height = My.Computer.Screen.WorkingArea.Height

        'Navigate to the URL
        str = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"

        ie.Navigate(str)

        'Wait while IE loads the page
        While ie.ReadyState <> SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE
            Application.DoEvents()
        End While
        While ie.Busy
            Application.DoEvents()
        End While

        ' A javascript: navigation runs the page's own script inside the loaded document instead
        ' of going to a new address.
        ie.Navigate("javascript:sendRequest(281)")
        While ie.Busy
            Application.DoEvents()
        End While
        While ie.ReadyState <> SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE
            Application.DoEvents()
        End While
        type = ""
        ' Maps the TDS radio choice to the minor head value. If neither radio is checked, type
        ' stays empty and the second MinorHead element is used.
        If rdoTDS1.Checked = True Then
            type = "200"
        ElseIf rdoTDS2.Checked = True Then
            type = "400"
        End If
        'Wait while IE loads the page
        While ie.Busy
            Application.DoEvents()
        End While
        While ie.ReadyState <> SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE

        End While
        ' MajorHead and MinorHead are radio groups. Index 0 or 1 picks which radio is given the
        ' value and checked.
        If rdoCompany.Checked = True Then
            ie.Document.Forms("tax281").elements("MajorHead")(0).Value = "0020"
            ie.Document.Forms("tax281").elements("MajorHead")(0).Checked = True
        Else
            ie.Document.Forms("tax281").elements("MajorHead")(1).Value = "0021"
            ie.Document.Forms("tax281").elements("MajorHead")(1).Checked = True
        End If
        If type = "200" Then
            ie.Document.Forms("tax281").elements("MinorHead")(0).Value = type
            ie.Document.Forms("tax281").elements("MinorHead")(0).Checked = True
        Else
            ie.Document.Forms("tax281").elements("MinorHead")(1).Value = type
            ie.Document.Forms("tax281").elements("MinorHead")(1).Checked = True
        End If
        ie.Document.Forms("tax281").elements("TAN").Value = txtTAN.Text
        ie.Document.Forms("tax281").elements("Add_Line1").Value = txtAddress1.Text
        ie.Document.Forms("tax281").elements("Add_Line2").Value = txtAddress2.Text
        ie.Document.Forms("tax281").elements("Add_Line3").Value = txtAddress3.Text
        ie.Document.Forms("tax281").elements("Add_Line4").Value = txtAddress4.Text
        ie.Document.Forms("tax281").elements("Add_Line5").Value = txtAddress5.Text
        ie.Document.Forms("tax281").elements("Add_PIN").Value = txtPIN.Text
        ie.Document.Forms("tax281").elements("Add_State").SelectedIndex = EncodeStateForEpayment2(cboState.Text)
        ie.Document.Forms("tax281").elements("Add_EMAIL").Value = txtEmailID.Text
        ie.Document.Forms("tax281").elements("Add_MOBILE").Value = txtMobileNo.Text

        ' Sets the state list again using the encoded value minus one. For example, an encoded "5"
        ' selects index 4.
        ie.Document.Forms("tax281").elements("Add_State").SelectedIndex = Val(EncodeStateForEpayment2(cboState.Text)) - 1
        If Not cboPaymentNature.Text = String.Empty Then
            ' Only the first three characters of the nature text are encoded. Text shorter than
            ' three characters raises, and that error is skipped.
            ie.Document.Forms("tax281").elements("NaturePayment").Value = EncodeNatureOfPayment(cboPaymentNature.Text.Substring(0, 3))
        End If
        str = ie.Document.Body.InnerText
        ' When the page text contains "2021-22", the computed year index is used as is. Otherwise
        ' it is shifted down by one, except for the year "2021-2022", which is left unset.
        If InStr(1, str, "2021-22", CompareMethod.Text) > 0 Then
            ie.Document.Forms("tax281").elements("AssessYear").SelectedIndex = GetChallanAYIndex(cboAY.Text)
        Else
            If Not cboAY.Text = "2021-2022" Then
                ie.Document.Forms("tax281").elements("AssessYear").SelectedIndex = GetChallanAYIndex(cboAY.Text) - 1
            End If
        End If
    End Sub

    Private Sub picCrome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picCrome.Click
        Dim objQuickLink As New QuickLinkUtility
        ' Uses the first row of dtAssessee, so an assessee must already be loaded or the call
        ' fails.
        objQuickLink.Quicklinks("281", "Chrome", dtAssessee.Rows(0).Item("TAN").ToString, dtAssessee.Rows(0).Item("PAFax").ToString)
    End Sub
    ''' <summary>
    ''' Clears the amount, cheque and bank fields and sets today's date in dd/MM/yyyy. Setting
    ''' lnChallanId to 0 makes the next save insert instead of update.
    ''' </summary>
    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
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
    Private Sub cboAssessList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAssessList.SelectedIndexChanged
        On Error GoTo ErrHandler
        Dim AY As String = Nothing
        Dim PaymentDate As String = Nothing
        Dim Amount As String = Nothing
        Dim st As String = Nothing
        Dim PaymentMode As String = Nothing
        Dim st1() As String = Nothing
        st = cboAssessList.Text
        st1 = st.Split("|")
        AY = Trim(st1(0))
        PaymentDate = Trim(st1(1))
        ' The fifth field is the ChallanID. Option Strict Off converts the text to the ID, and
        ' non-numeric text goes to the error handler.
        lnChallanId = Trim(st1(4))
        If Trim(st1(2)) = "TDS(Payer)" Then
            PaymentMode = "1"
        Else
            PaymentMode = "2"  'TDS(Regular Assessment)"
        End If
        Amount = Trim(st1(3))
        ' Loading depends on the lnChallanId set just above.
        LoadChallanComboWise()
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - cboAssessList_SelectedIndexChanged")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Copies the stored challan matching lnChallanId back into the form. When no row matches, the
    ''' fields keep their current values.
    ''' </summary>
    Private Sub LoadChallanComboWise()
        On Error GoTo ErrHandler
        dt = New DataTable
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strChallanAY.ToString & "' and ChallanID=" & lnChallanId.ToString & " and ChallanNo='281'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtDate.Text = dt.Rows(0).Item("ChallanDate").ToString
            ' The codes "8"/"9" and "1"/"2" must stay in step with the values written in
            ' btnSave_Click.
            If dt.Rows(0).Item("TaxApplicable") = "8" Then rdoCompany.Checked = True
            If dt.Rows(0).Item("TaxApplicable") = "9" Then rdoNonComp.Checked = True
            cboPaymentNature.Text = dt.Rows(0).Item("TypeOfPayment").ToString
            If dt.Rows(0).Item("TypeOfTDS").ToString = "1" Then
                rdoTDS1.Checked = True
            ElseIf dt.Rows(0).Item("TypeOfTDS").ToString = "2" Then
                rdoTDS2.Checked = True
            End If
            txtIncomeTax.Text = dt.Rows(0).Item("IncomeTax").ToString
            txtSurcharge.Text = dt.Rows(0).Item("Surcharge").ToString
            txtEducationCess.Text = dt.Rows(0).Item("EducationCess").ToString
            txtInterest.Text = dt.Rows(0).Item("Interest").ToString
            txtPenalty.Text = dt.Rows(0).Item("Penalty").ToString
            txtOther.Text = dt.Rows(0).Item("Other").ToString
            txtFeeUs234E.Text = dt.Rows(0).Item("Fees").ToString
            txtTotal.Text = dt.Rows(0).Item("Total").ToString

            cboTown.Text = dt.Rows(0).Item("City").ToString
            cboBankName.Text = dt.Rows(0).Item("BankName").ToString
            cboBranch.Text = dt.Rows(0).Item("BankBranchName").ToString
            txtBSRCode.Text = dt.Rows(0).Item("BSRCode").ToString
            txtPaymentDate.Text = dt.Rows(0).Item("DateOfPayment").ToString
            txtChallanSrNo.Text = dt.Rows(0).Item("ChallanSrNo").ToString
            txtcheque.Text = dt.Rows(0).Item("ChqNo").ToString
            mskChqDate.Text = dt.Rows(0).Item("ChqDate").ToString
            cboDrawn.Text = dt.Rows(0).Item("DrawnOnBank").ToString
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - LoadChallanComboWise()")
        ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Choosing a bank rebuilds the branch list from Master rows, with col1 as bank, col2 as branch
    ''' and col3 as town. The town must be chosen first or no branches match.
    ''' </summary>
    Private Sub cboBankName_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBankName.SelectedIndexChanged
        On Error GoTo ErrHandler
        ' A local dt shadows the shared one, so the table used elsewhere is left untouched.
        Dim dt As DataTable
        cboBranch.Text = ""
        cboBranch.Items.Clear()
        StrSql = "Select col2 From Master where Description='Bank' and col1='" & SqlEscape(cboBankName.Text) & "' AND col3='" & SqlEscape(cboTown.Text) & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            cboBranch.Items.Add(dt.Rows(i).Item(0).ToString)
        Next
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - cboBankName_SelectedIndexChanged")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Looks up col4 for the chosen bank, branch and town and shows it as the BSR code. The field
    ''' is cleared first, so a failed lookup leaves it empty.
    ''' </summary>
    Private Sub cboBranch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBranch.SelectedIndexChanged
        On Error GoTo ErrHandler
        Dim strBSRCode As String
        txtBSRCode.Text = ""
        StrSql = "Select col4 From Master where Description='Bank' and col1='" & SqlEscape(cboBankName.Text) & "' AND col2='" & SqlEscape(cboBranch.Text) & "' AND col3='" & SqlEscape(cboTown.Text) & "'"
        strBSRCode = GetSqlvalue(StrSql, Nothing)
        txtBSRCode.Text = strBSRCode.ToString
ExitHandler:
        Exit Sub
ErrHandler:
        LogError("frmChallan281 - cboBranch_SelectedIndexChanged")
        ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Doubles backslashes, then single quotes, for use inside quoted SQL literals. For example,
    ''' O'Neil\A becomes O''Neil\\A.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
End Class
