' Fills the audit and business-activity controls of the form for the current assessee and
' assessment year, taken from intAssesseeNo and strAY, which must be set before the call.
' FillAuditorDetails runs four queries in turn, reusing the shared strsql and dt1 variables for
' each. The master auditor names fill the dropdown, BussOtherInfo fills the yes/no combos and
' auditor fields, and OtherAuditDetail and BusinessProfessionDetails fill the two grids.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub FillAuditorDetails()
        ' Clearing first keeps repeated calls from piling up duplicate auditor names.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Trim(txtAuditorName.Items.Add(dt1.Rows(intM).Item("col17").ToString))
            Next
        End If

        strsql = "Select * From BussOtherInfo Where " & _
                 "AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' The column's string form is compared with "True", so "False", an empty DBNull or any
            ' other text gives "No".
            If dt1.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dt1.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ' With no Else, cboAccountant keeps whatever it showed before when the flag is not
            ' True.
            If dt1.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = dt1.Rows(0).Item("AuditFurnishDate").ToString
            If Not IsDBNull(dt1.Rows(0).Item("AuditorName")) Then
                ' Adding the stored name to the list lets it show even if master has no such
                ' auditor, though it may repeat an existing entry.
                Trim(txtAuditorName.Items.Add(dt1.Rows(0).Item("AuditorName")))
                txtAuditorName.Text = dt1.Rows(0).Item("AuditorName").ToString
            End If

            txtAuditorMembershipNo.Text = dt1.Rows(0).Item("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dt1.Rows(0).Item("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dt1.Rows(0).Item("AuditorFirmName").ToString
            mskAuditorPAN.Text = dt1.Rows(0).Item("AuditorPAN").ToString
            txtAuditFirmRegNo.Text = dt1.Rows(0).Item("FirmRegNo").ToString
        Else
            ' With no saved row, only the two combos are reset and the other auditor fields keep
            ' their earlier text.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        Dim j As Integer
        strsql = "Select * From OtherAuditDetail Where " & _
                 "AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            j = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' The grid grows only when j passes the last row, so 3 records in a 2-row sheet
                ' give RowCount 3.
                If j > sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(j, 0).Text = dt1.Rows(intM).Item("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(j, 1).Text = dt1.Rows(intM).Item("AuditDate").ToString
                j += 1
            Next
        Else
            cbo92E.Text = "No"
        End If

        strsql = "SELECT BusinessCode,BusinessName,BusinessNature FROM BusinessProfessionDetails " & _
                 "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' "
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            j = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Growing at j >= RowCount - 1 keeps one blank row after the data, so 1 record in
                ' a 1-row sheet gives RowCount 2.
                If j >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                sprBusinessActivity_Sheet1.Cells(j, 0).Text = dt1.Rows(intM).Item("BusinessCode").ToString
                sprBusinessActivity_Sheet1.Cells(j, 1).Text = dt1.Rows(intM).Item("BusinessName").ToString
                sprBusinessActivity_Sheet1.Cells(j, 2).Text = dt1.Rows(intM).Item("BusinessNature").ToString
                j += 1
            Next
        End If
    End Sub

End Class
