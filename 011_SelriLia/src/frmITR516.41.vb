' Populates the audit and business-activity sections of the form for the current assessee and
' assessment year. FillAuditorDetails reads the shared intAssesseeNo and strAY values, builds each
' query in the shared strsql string and passes it to GetTable. It then copies the returned rows
' into combo boxes, masked text boxes and two spreadsheet grids. Audit flags come from a single
' BussOtherInfo record, section 92E audit rows from OtherAuditDetail, and business codes from
' BusinessProfessionDetails.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub FillAuditorDetails()
        Dim inti As Integer
        Dim tblAudit As New DataTable
        Dim tblBusiness As New DataTable

        ' The auditor list is rebuilt from scratch, so repeated calls do not pile up duplicate
        ' names from the master table.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        tblBusiness = GetTable(strsql)
        For inti = 0 To tblBusiness.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(tblBusiness.Rows(inti).Item(0).ToString))
        Next

        ' The assessment year is escaped by doubling backslashes and single quotes before going
        ' into the SQL literal, while the numeric assessee number is inserted directly. Only the
        ' first matching row is read below.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        tblAudit = GetTable(strsql)
        If tblAudit.Rows.Count > 0 Then

            'Tab 98, Section: Audit
            If tblAudit.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If

            If tblAudit.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If

            ' Unlike the two flags above, this combo is only ever set to Yes here; otherwise it
            ' keeps whatever it already showed.
            If tblAudit.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If

            ' DBNull becomes an empty string, and any other value is assigned as stored.
            mskFurnishingDate.Text = IIf(IsDBNull(tblAudit.Rows(0).Item("AuditFurnishDate")), "", tblAudit.Rows(0).Item("AuditFurnishDate"))

            ' The saved name is added to the list before it is shown, so it appears even when the
            ' master auditor entries do not include it.
            If Not IsDBNull(tblAudit.Rows(0).Item("AuditorName")) Then
                Trim(txtAuditorName.Items.Add(tblAudit.Rows(0).Item("AuditorName")))
                txtAuditorName.Text = tblAudit.Rows(0).Item("AuditorName").ToString
            End If
            txtAuditorMembershipNo.Text = IIf(IsDBNull(tblAudit.Rows(0).Item("AuditorMemNo")), "", tblAudit.Rows(0).Item("AuditorMemNo"))
            mskDateofAuditReport1.Text = IIf(IsDBNull(tblAudit.Rows(0).Item("AuditDate")), "", tblAudit.Rows(0).Item("AuditDate"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(tblAudit.Rows(0).Item("AuditorFirmName")), "", tblAudit.Rows(0).Item("AuditorFirmName"))
            mskAuditorPAN.Text = IIf(IsDBNull(tblAudit.Rows(0).Item("AuditorPAN")), "", tblAudit.Rows(0).Item("AuditorPAN"))

        Else
            ' With no record, both section flags default to No and the other audit fields are left
            ' as they were.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        'Tab 98, Section: Audit (Sec 92E)
        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        tblAudit.Clear()
        tblAudit = GetTable(strsql)

        If tblAudit.Rows.Count > 0 Then
            For inti = 0 To tblAudit.Rows.Count - 1
                ' Rows are added one at a time. For example, a 2-row sheet receiving 3 records
                ' grows to 3 rows when inti is 2.
                If inti > sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount += 1
                End If

                ' Any returned row marks section 92E as Yes.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(inti, 0).Text = IIf(IsDBNull(tblAudit.Rows(inti).Item("AuditSection")), "", tblAudit.Rows(inti).Item("AuditSection"))
                sprAuditSec_Sheet1.Cells(inti, 1).Text = IIf(IsDBNull(tblAudit.Rows(inti).Item("AuditDate")), "", tblAudit.Rows(inti).Item("AuditDate"))
            Next
        Else
            cbo92E.Text = "No"
        End If

        Dim tblbusinessprofession As DataTable
        'Tab 98, Section: Business Activities
        tblbusinessprofession = New DataTable()
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' "
        tblbusinessprofession = GetTable(strsql)
        If tblbusinessprofession.Rows.Count > 0 Then
            For inti = 0 To tblbusinessprofession.Rows.Count - 1
                ' The sheet grows as soon as inti reaches its last row. For example, a 1-row sheet
                ' with one record ends with 2 rows, so there is always a spare row after the data.
                If Not inti < sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(inti, 0).Text = IIf(IsDBNull(tblbusinessprofession.Rows(inti).Item("BusinessCode")), "", tblbusinessprofession.Rows(inti).Item("BusinessCode")).ToString
                sprBusinessActivity_Sheet1.Cells(inti, 1).Text = IIf(IsDBNull(tblbusinessprofession.Rows(inti).Item("BusinessName")), "", tblbusinessprofession.Rows(inti).Item("BusinessName")).ToString
                sprBusinessActivity_Sheet1.Cells(inti, 2).Text = IIf(IsDBNull(tblbusinessprofession.Rows(inti).Item("BusinessNature")), "", tblbusinessprofession.Rows(inti).Item("BusinessNature")).ToString
            Next
        End If


    End Sub


End Class
