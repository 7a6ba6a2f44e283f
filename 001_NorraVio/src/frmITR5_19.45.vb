' Fills the audit and other-information parts of the form from the database for the assessee and
' assessment year held in intAssesseeNo and strAY. One routine runs four GetTable queries in
' order: auditor names from master, then one BussOtherInfo row mapped onto combos, text boxes and
' fixed cells of sprOI_Sheet1, then OtherAuditDetail and OtherAuditReportDetail rows copied into
' two grids that grow as rows arrive. The class-level strsql, dt1 and intM are reused and
' overwritten along the way.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub FillAuditor_OI_Details()
        Dim dtMisc As DataTable
        ' The list is cleared first so that calling this again does not pile up duplicate auditor
        ' names.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        For intM = 0 To dt1.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dt1.Rows(intM).Item("col17").ToString))
        Next

        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtMisc = GetTable(strsql)
        ' Only the first matching row is read, and when there is none both section 44AA and 44AB
        ' answers default to "No".
        If dtMisc.Rows.Count > 0 Then
            ' The flag is compared as the text "True", so a False or null column both lead to the
            ' "No" branch.
            If dtMisc.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dtMisc.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ' There is no Else here, so cboAccountant keeps whatever it already showed unless the
            ' stored flag is True.
            If dtMisc.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = dtMisc.Rows(0).Item("AuditFurnishDate").ToString
            If Not IsDBNull(dtMisc.Rows(0).Item("AuditorName")) Then
                ' The stored name is added to the list so it can be selected even when it is not
                ' among the master auditors, though it may then appear twice.
                Trim(txtAuditorName.Items.Add(dtMisc.Rows(0).Item("AuditorName")))
                txtAuditorName.Text = dtMisc.Rows(0).Item("AuditorName").ToString
            End If
            txtAuditorMembershipNo.Text = dtMisc.Rows(0).Item("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dtMisc.Rows(0).Item("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dtMisc.Rows(0).Item("AuditorFirmName").ToString
            mskAuditorPAN.Text = dtMisc.Rows(0).Item("AuditorPAN").ToString
            txtAuditFirmRegNo.Text = dtMisc.Rows(0).Item("FirmRegNo").ToString
            ' Values go to fixed row indexes in column 4 of the sheet, so these numbers must match
            ' the sheet layout; change-in-method and stock flags only ever write "Yes".
            sprOI_Sheet1.Cells(0, 4).Text = dtMisc.Rows(0).Item("MethodOfAccounting").ToString
            If dtMisc.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(5, 4).Text = dtMisc.Rows(0).Item("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dtMisc.Rows(0).Item("FinishedGoods").ToString
            If dtMisc.Rows(0).Item("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(11, 4).Text = dtMisc.Rows(0).Item("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dtMisc.Rows(0).Item("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dtMisc.Rows(0).Item("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dtMisc.Rows(0).Item("OtherItem").ToString
            sprOI_Sheet1.Cells(15, 4).Text = dtMisc.Rows(0).Item("CapitalReceipt").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dtMisc.Rows(0).Item("ExciseDuty").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dtMisc.Rows(0).Item("ServiceTax").ToString
            sprOI_Sheet1.Cells(93, 4).Text = dtMisc.Rows(0).Item("VAT").ToString
            sprOI_Sheet1.Cells(94, 4).Text = dtMisc.Rows(0).Item("CGST").ToString
            sprOI_Sheet1.Cells(95, 4).Text = dtMisc.Rows(0).Item("SGST").ToString
            sprOI_Sheet1.Cells(96, 4).Text = dtMisc.Rows(0).Item("IGST").ToString
            sprOI_Sheet1.Cells(97, 4).Text = dtMisc.Rows(0).Item("UTGST").ToString
            sprOI_Sheet1.Cells(98, 4).Text = dtMisc.Rows(0).Item("OtherTax").ToString
            sprOI_Sheet1.Cells(105, 4).Text = dtMisc.Rows(0).Item("IncomePriorPeriod").ToString

        Else
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If
        dtMisc.Dispose()
        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' intR is the next grid row to write and starts at 0.
        Dim intR As Integer
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' The grid grows by one row only when the write index passes the last row; with 3
                ' rows and intR = 3 it becomes 4.
                If intR > sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
                End If
                ' Any detail row at all marks the 92E answer as "Yes".
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(intR, 0).Text = dt1.Rows(intM).Item("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(intR, 1).Text = dt1.Rows(intM).Item("AuditDate").ToString
                intR += 1
            Next
        Else
            cbo92E.Text = "No"
        End If
        strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' intR is reset so report rows start at the top of their own grid.
        intR = 0
        For intM = 0 To dt1.Rows.Count - 1
            ' Using >= keeps one spare row after the last written one; with 2 rows and intR = 1
            ' the grid becomes 3 rows before row 1 is written.
            If intR >= sprAuditReport_Sheet1.RowCount - 1 Then
                sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1
            End If

            sprAuditReport_Sheet1.Cells(intR, 0).Text = dt1.Rows(intM).Item("AuditAct").ToString
            ' When the act text reads back empty from column 0, that cell is given the value 19
            ' and the stored act is put in column 3 instead.
            If sprAuditReport_Sheet1.Cells(intR, 0).Text = "" Then
                sprAuditReport_Sheet1.Cells(intR, 0).Value = 19
                sprAuditReport_Sheet1.Cells(intR, 3).Text = dt1.Rows(intM).Item("AuditAct").ToString
            End If
            sprAuditReport_Sheet1.Cells(intR, 1).Text = dt1.Rows(intM).Item("AuditSection").ToString
            sprAuditReport_Sheet1.Cells(intR, 2).Text = dt1.Rows(intM).Item("AuditDate").ToString
            intR += 1
        Next
    End Sub
End Class
