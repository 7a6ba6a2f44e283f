''' <summary>
''' Edits the Form 10IE details of one assessee for one assessment year, kept as a row in
''' Form10IEDetls. On load, the form fills its controls from the existing row and remembers that
''' row's RowId. If there is no row, the previous year's regime in NewTaxRegimeInc sets the default
''' answer, and LoadPrevAck may copy the previous year's acknowledgement. Save updates by RowId when
''' a row was loaded and inserts otherwise. A bulk button adds default "Notopting" rows for eligible
''' assessees. Everything runs through the shared StrSql, intAssesseeNo, strAY and strPrevAY values.
''' </summary>
Public Class frm10IEReport

    ''' <summary>
    ''' Holds the RowId of the loaded row. It stays 0 when no row exists, and that makes btnSave
    ''' insert instead of update.
    ''' </summary>
    Dim intRowId As Long

    Private Sub frm10IEReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Form 10IE - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen

        StrSql = "select * from Form10IEDetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt = (GetTable(StrSql))
        If dt.Rows.Count > 0 Then
            ' Val followed by CLng turns an empty or non-numeric RowId into 0, which would send a
            ' later save down the insert path.
            intRowId = CLng(Val(dt.Rows(0)("RowId").ToString))

            Me.mskForm10IEDate.Text = dt.Rows(0)("AckDate").ToString
            Me.txtForm10IEAckNo.Text = dt.Rows(0)("Ackno").ToString
            ' Setting the combo may raise its SelectedIndexChanged handler, which clears the radio
            ' buttons, so the stored status below is applied after this line.
            Me.cboNewTaxRegimeAY2122.Text = dt.Rows(0)("NewTaxRegimeAY2122").ToString
            Me.cboTaxnew1.Text = dt.Rows(0)("OptedNewRegimeEarlierYear").ToString
            Me.cboTaxnew2.Text = dt.Rows(0)("OptedOutNewRegimeEarlierYear").ToString

            Me.CboAY1.Text = dt.Rows(0)("exercised_OptedoutAY").ToString
            Me.mskForm10IEDate1.Text = dt.Rows(0)("exercised_OptedoutDate").ToString
            Me.txtForm10IEAckNo1.Text = dt.Rows(0)("exercised_OptedoutAck").ToString

            Me.CboAY2.Text = dt.Rows(0)("OptoutnewtaxAy").ToString
            Me.mskForm10IEDate2.Text = dt.Rows(0)("OptoutnewtaxDate").ToString
            Me.txtForm10IEAckNo2.Text = dt.Rows(0)("OptoutnewtaxAck").ToString

            ' Maps the stored status text back to a radio button. Any value outside these five
            ' leaves every button unchecked.
            Select Case dt.Rows(0)("CurrentAYStatus").ToString
                Case "Optingnow"
                    rdoOptNow.Checked = True
                Case "Notopting"
                    rdoNotOpt.Checked = True
                Case "Continuetoopt"
                    rdoContOpt.Checked = True
                Case "Optout"
                    rdoOptOut.Checked = True
                Case "NA"
                    rdoNotapp.Checked = True
            End Select
        Else
            ' Only an exact "NewRegime" in the previous year counts as Yes. Any other value,
            ' including an empty one, falls to No.
            StrSql = "Select TaxRegimeApp from NewTaxRegimeInc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
            Dim getApp = GetSqlvalue(StrSql, Nothing)
            If getApp.ToString = "NewRegime" Then
                cboNewTaxRegimeAY2122.Text = "Yes"
                LoadPrevAck()
            Else
                cboNewTaxRegimeAY2122.Text = "No"
            End If
        End If
        dt.Dispose()
        ' Compares years as text. This works because the values share the "YYYY-YY" shape:
        ' "2024-25" >= "2023-24" is true and "2022-23" is false. From 2023-24 on, the grb2324
        ' group replaces the AY 2021-22 question.
        If (strAY >= "2023-24") Then
            grb2324.Visible = True
            cboNewTaxRegimeAY2122.Visible = False
            Label174.Visible = False
        End If
    End Sub

    Private Sub btnUpdateAll_Click(sender As Object, e As EventArgs) Handles btnUpdateAll.Click
        If (ShowDialogMSG("Do you want to Update All Assessee those not opted New TaxRegime in Previous AY as well as Current AY?") = DialogResult.Yes) Then
            ' Picks assessees who were not in the new regime in the previous year and who have no
            ' Form 10IE row for this year yet, so running it twice adds no duplicates.
            StrSql = "Select AssesseeNo from AssesseeInfo where AssesseeNo not in (Select AssesseeNo from NewTaxRegimeInc where TaxRegimeApp='NewRegime' and AY='" & strPrevAY & "') " &
                    "and Assesseeno not in (select AssesseeNo from Form10IEDetls where AY='" & strAY & "')"
            Dim dtAssesse = GetTable(StrSql)
            ' Filtering on AssesseeNo -1 returns an empty table with the column layout. StrSql
            ' must still hold this query when it is passed to UpdateDataSet below.
            StrSql = "select * from Form10IEDetls where AssesseeNo=-1"
            Dim dt = GetTable(StrSql)
            For i = 0 To dtAssesse.Rows.Count - 1
                Dim dtr As DataRow
                dtr = dt.NewRow
                dtr("AssesseeNo") = Val(dtAssesse.Rows(i)("AssesseeNo").ToString)
                dtr("AY") = strAY
                dtr("Ackno") = ""
                dtr("AckDate") = ""
                dtr("NewTaxRegimeAY2122") = "No"
                dtr("OptedNewRegimeEarlierYear") = "No"
                dtr("OptedOutNewRegimeEarlierYear") = "No"
                dtr("CurrentAYStatus") = "Notopting"
                dt.Rows.Add(dtr)
            Next
            ' When no assessees qualify, the table has no new rows to write.
            UpdateDataSet(StrSql, dt)
            ShowMessage("Assessee Updated Successfully..")

        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' If no radio button is checked, an empty status is saved.
        Dim strCurrentYStatus = ""

        If (rdoOptNow.Checked) Then
            strCurrentYStatus = "Optingnow"
        ElseIf (rdoNotOpt.Checked) Then
            strCurrentYStatus = "Notopting"
        ElseIf (rdoContOpt.Checked) Then
            strCurrentYStatus = "Continuetoopt"
        ElseIf (rdoOptOut.Checked) Then
            strCurrentYStatus = "Optout"
        ElseIf (rdoNotapp.Checked) Then
            strCurrentYStatus = "NA"
        End If

        If (intRowId > 0) Then
            ' Doubles single quotes only in the acknowledgement number text boxes. The combo and
            ' masked date values go in as they are.
            StrSql = "update Form10IEDetls set  Ackno='" & Me.txtForm10IEAckNo.Text.Replace("'", "''") & "',AckDate='" & Me.mskForm10IEDate.Text & "',NewTaxRegimeAY2122='" & Me.cboNewTaxRegimeAY2122.Text & "',CurrentAYStatus='" & strCurrentYStatus & "', OptedNewRegimeEarlierYear='" & cboTaxnew1.Text & "',OptedOutNewRegimeEarlierYear='" & cboTaxnew2.Text & "',exercised_OptedoutAY='" & CboAY1.Text & "',exercised_OptedoutDate='" & mskForm10IEDate1.Text & "',exercised_OptedoutAck='" & txtForm10IEAckNo1.Text.Replace("'", "''") & "',OptoutnewtaxAy='" & CboAY2.Text & "',OptoutnewtaxDate='" & mskForm10IEDate2.Text & "',OptoutnewtaxAck='" & txtForm10IEAckNo2.Text.Replace("'", "''") & "' where rowid=" & intRowId.ToString & ""
            RunSql(StrSql)
        Else
            StrSql = "Insert Into Form10IEDetls(AssesseeNo,AY,Ackno,AckDate,NewTaxRegimeAY2122,CurrentAYStatus,OptedNewRegimeEarlierYear,OptedOutNewRegimeEarlierYear,exercised_OptedoutAY,exercised_OptedoutDate,exercised_OptedoutAck,OptoutnewtaxAy,OptoutnewtaxDate,OptoutnewtaxAck) values (" & intAssesseeNo.ToString & ",'" & strAY & "','" & txtForm10IEAckNo.Text.Replace("'", "''") & "','" & mskForm10IEDate.Text & "','" & cboNewTaxRegimeAY2122.Text & "','" & strCurrentYStatus & "','" & cboTaxnew1.Text & "','" & cboTaxnew2.Text & "','" & CboAY1.Text & "','" & mskForm10IEDate1.Text & "','" & txtForm10IEAckNo1.Text.Replace("'", "''") & "','" & CboAY2.Text & "','" & mskForm10IEDate2.Text & "','" & txtForm10IEAckNo2.Text.Replace("'", "''") & "')"
            RunSql(StrSql)
        End If
        ShowMessage("Data Saved Successfully..")
        ' Closes after either path, so the remembered RowId is not reused.
        Me.Close()
    End Sub

    Private Sub lblUploadFormBB_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblUploadFormBB.LinkClicked
        Dim q As New QuickLinkUtility
        ' Passes the PAN and e-filing password from the first row of dtAssessee to the quick-link
        ' helper.
        Call q.Quicklinks("10IE", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
    End Sub

    Private Sub cboNewTaxRegimeAY2122_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNewTaxRegimeAY2122.SelectedIndexChanged
        ' From 2023-24 the handler returns at once, so choosing a value neither clears nor enables
        ' any radio buttons.
        If (strAY >= "2023-24") Then
            Exit Sub
        End If

        ' rdoNotapp is not touched, so a "NA" selection survives a change of this combo.
        rdoContOpt.Checked = False
        rdoOptOut.Checked = False
        rdoNotOpt.Checked = False
        rdoOptNow.Checked = False

        ' Yes allows only continue or opt out. No allows only opt now or not opting.
        If (cboNewTaxRegimeAY2122.Text = "Yes") Then
            rdoContOpt.Enabled = True
            rdoOptOut.Enabled = True
            rdoNotOpt.Enabled = False
            rdoOptNow.Enabled = False
        Else
            rdoContOpt.Enabled = False
            rdoOptOut.Enabled = False
            rdoNotOpt.Enabled = True
            rdoOptNow.Enabled = True
        End If


    End Sub

    Private Sub PicReferesh_Click(sender As Object, e As EventArgs) Handles PicReferesh.Click
        LoadPrevAck()
    End Sub

    Private Sub LoadPrevAck()
        ' Looks up the previous year's row for the same assessee and copies only its
        ' acknowledgement date and number. If there is no row, the fields keep their current
        ' values.
        StrSql = "select * from Form10IEDetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        Dim dt = (GetTable(StrSql))
        If dt.Rows.Count > 0 Then

            Me.mskForm10IEDate.Text = dt.Rows(0)("AckDate").ToString
            Me.txtForm10IEAckNo.Text = dt.Rows(0)("Ackno").ToString
        End If
        dt.Dispose()
    End Sub
End Class
