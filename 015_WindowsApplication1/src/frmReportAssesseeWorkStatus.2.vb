' Configures one shared work-status grid form for one of several report types on load, chosen by
' the text in lblReport, which must be set before the form loads. Each recognised report sets the
' window title, column headings, layout or visible controls; an unmatched value keeps the designer
' defaults. The year list and selected year are taken from frmReport and from values defined
' outside this class. Closing the form brings frmReport back to the front.
Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    Private Sub frmReportAssesseeWorkStatus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Brings the launching report form to the front and shows it again when this form closes.
        frmReport.BringToFront()
        frmReport.Show()

    End Sub

    Private Sub frmAssesseeWorkStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BriteRexMain.MouseLeaveEvent(btnExport)
        BriteRexMain.MouseLeaveEvent(btnPreview)
        BriteRexMain.MouseLeaveEvent(btnPrint)
        BriteRexMain.MouseLeaveEvent(btnClose)
        BriteRexMain.MouseLeaveEvent(btnSummary)
        BriteRexMain.MouseLeaveEvent(btnSaveReturnInfo)
        BriteRexMain.MouseLeaveEvent(btnOK)
        BriteRexMain.MouseLeaveEvent(btnSummClose)

        BriteRexMain.TextBackColor(GroupBox1)
        BriteRexMain.TextBackColor(pnlStatus)

        Me.MaximizeBox = False
        ' ReturnFileRegister only maximises the window and keeps the designer's title.
        Select Case lblReport.Text
            Case "ReturnStatusReport"
                Me.Text = "TaxPro IT - Return Status Wise Assessee Report"
                btnSummary.Enabled = True
                BriteRexMain.TextBackColor(btnSummary)
                Label2.Visible = False
                cboAY.Visible = False
            Case "PartnerList"
                Me.Text = "TaxPro IT - List of Partner's in firm"
                ' With restricted merging, consecutive rows of one firm collapse into a single
                ' name cell. The PAN column merges only inside the span already merged in column
                ' 0, so two firms that share a PAN are not joined.
                sprWorkStatus_Sheet1.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Restricted)
                sprWorkStatus_Sheet1.SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Restricted)
                sprWorkStatus_Sheet1.Columns(0).Label = "Firm Name"
                sprWorkStatus_Sheet1.Columns(1).Label = "Firm PAN"
                sprWorkStatus_Sheet1.Columns(2).Label = "Partner Name"
                sprWorkStatus_Sheet1.Columns(3).Label = "Partner PAN"
            Case "AuditReportFiledRegister"
                Me.Text = "TaxPro IT - Audit Report Filed Register"
            Case "AuditStatusReport"
                Me.Text = "TaxPro IT - Audit Status Wise Assessee Report"
            Case "MaintainedAcReport"
                Me.Text = "TaxPro IT - Books Of Account Maintained Report"
            Case "AuditedReturnReport"
                Me.Text = "TaxPro IT - Audited Return File Report for A.Y. " + strAY.ToString
                btnSummary.Visible = False
                chkAuditedReturn.Location = New System.Drawing.Point(644, 12)
                chkAuditedReturn.Visible = True
            Case "ReturnFileRegister"
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Case "AuditReportRequired"
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
                Me.Text = "TaxPro IT - Assessee Required to Fill Report.."

        End Select
        pnlAssesseeWorkStatus.Dock = DockStyle.Fill
        pnlWorkStatus.Dock = DockStyle.Fill
        ' Items are appended on each load, so the list assumes a fresh form instance.
        cboAY.Items.AddRange(strAYList)
        cboAY.Text = frmReport.cboAY.Text

        ' blnChrome is only ever set to True here. If the setting is missing or not "Chrome", it
        ' keeps whatever value it already had.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString = "Chrome" Then
                blnChrome = True
            End If
        End If

    End Sub
End Class
