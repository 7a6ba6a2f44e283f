' Previews a Crystal report and emails a statement-of-income PDF. On load, the form title comes
' from the file name of the viewer's report source, and the license type sets whether print and
' export are shown. The email handler exports StatementOfIncome.rpt to a PDF named after the PAN
' and year under ITRWord. It then reads the sender settings and mail text from the Master table.
' With exactly one eMailID row it sends the mail directly through clsEmail; otherwise it opens
' frmSendMail with the attachment path filled in.
Imports System.Net.Mail
Imports System.IO
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmReportPreview

    Private Sub frmReportPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strReportName As String

        ' Takes the last segment after splitting on "\"; for example, "C:\App\Reports\Form16.rpt"
        ' gives "Form16.rpt". ReportSource must be assigned before the form loads.
        strReportName = CrystalReportViewer1.ReportSource.Filepath.ToString().Split("\")(CrystalReportViewer1.ReportSource.Filepath.ToString().Split("\").Length - 1)
        Select Case strReportName
            Case "Challan280.rpt"
                Me.Text = "TaxPro IT Challan 280"
            Case "Challan281.rpt"
                Me.Text = "TaxPro IT Challan 281"
            Case "Form16.rpt"
                Me.Text = "TaxPro IT Form 16 Report"
            Case "Form10E.rpt"
                Me.Text = "TaxPro IT Form 10E Report"
            Case Else
                ' Any report not listed is titled with the assessee name and the assessment year.
                Me.Text = strAssesseeName & " - AY- " & strAY
        End Select

        ' Other license types leave the viewer's button settings as they are.
        If LicenseType = License_Type.LIC_FREE_VERSION Then
            CrystalReportViewer1.ShowPrintButton = True
            CrystalReportViewer1.ShowExportButton = True
        ElseIf LicenseType = License_Type.DEMO_EXPIRED Then
            CrystalReportViewer1.ShowPrintButton = False
            CrystalReportViewer1.ShowExportButton = False
        End If

    End Sub

    Sub picEmail_Click(sender As Object, e As EventArgs) Handles picEmail.Click
        Try
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            report.Load(Application.StartupPath + "\ITRWord\StatementOfIncome.rpt")
            ' The file name is the PAN, a hyphen and the first four characters of strAY. Any
            ' earlier export with that name is deleted first.
            If File.Exists(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString() & "-" & strAY.Substring(0, 4).ToString() & ".pdf") Then
                File.Delete(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString() & "-" & strAY.Substring(0, 4).ToString() & ".pdf")
            End If
            Dim CrDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            ' The default PDF options are used.
            Dim CrFormatTypeOptions As New PdfRtfWordFormatOptions()
            CrDiskFileDestinationOptions.DiskFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString() & "-" & strAY.Substring(0, 4).ToString() & ".pdf"
            With report.ExportOptions
                ' Destination Type :As Disk File  
                .ExportDestinationType = ExportDestinationType.DiskFile
                ' Format Type :As Pdf File  
                .ExportFormatType = ExportFormatType.PortableDocFormat
                ' Declaring Destination path  
                .DestinationOptions = CrDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With
            report.Export()
            clsSTIncome.blnExport = True
            clsSTIncome.blnemail = True

            ' One query fetches both the sender row and the subject rows, which DataTable.Select
            ' then separates in memory.
            StrSql = "Select Description,col1,col2,col3,col4,col5,col6,col7 from Master where Description='eMailID' or Description='eMailSubject'"
            Dim dtXML As DataTable = Connect.GetTable(StrSql)
            Dim dataID() As DataRow = dtXML.Select("Description='eMailID'", "")
            Dim AttachmentFileName As String = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString() & "-" & strAY.Substring(0, 4).ToString() & ".pdf"
            ' A direct send needs exactly one eMailID row and the exported file on disk; And
            ' evaluates both conditions.
            If dataID.Length = 1 And File.Exists(AttachmentFileName) Then
                Dim recipientEmailAddress As String = dtAssessee.Rows(0)("eFileMail").ToString()
                If Trim(dtAssessee.Rows(0)("eMail2").ToString()) <> "" Then
                    ' A second address, when present, is appended after a semicolon.
                    recipientEmailAddress = recipientEmailAddress & ";" & dtAssessee.Rows(0)("eMail2").ToString()
                End If
                ' Only the subject row whose col1 is 'Computation of Income' is used.
                Dim DISubject As DataRow() = dtXML.Select("Description='eMailSubject' and col1='Computation of Income'", "")
                Dim strMailBody As String

                ' Col2 of that row supplies the opening text; without the row, a fixed sentence is
                ' used instead.
                If DISubject.Length = 1 Then
                    strMailBody = "Dear " & strAssesseeName & ",<br/><br/>" & DISubject(0)("Col2").ToString()
                Else
                    strMailBody = "Dear " & strAssesseeName & ",<br/><br/>" & "Find the attachment of Computation of Income."
                End If
                If DISubject.Length = 1 Then
                    ' Col3 to Col7 are appended as separate lines using <br/>, because the body is
                    ' built as HTML.
                    strMailBody = strMailBody & "<br/><br/>" & DISubject(0)("Col3").ToString() & "<br/>" & DISubject(0)("Col4").ToString() & "<br/>" & DISubject(0)("Col5").ToString() & "<br/>" & DISubject(0)("Col6").ToString() & "<br/>" & DISubject(0)("Col7").ToString()
                End If
                Dim cls As New clsEmail
                Dim blnEmailSent As Boolean
                ' Col1 of the sender row is passed in both the second and third positions, and
                ' Col2 in the fourth. CStr(False) passes the text "False".
                blnEmailSent = cls.eMailDocument(AttachmentFileName, dataID(0)("Col1").ToString(), dataID(0)("Col1").ToString(), dataID(0)("Col2").ToString(), recipientEmailAddress, "Computation of Income for AY- " & strAY.ToString(), strMailBody, CStr(False))
            Else
                ' This is the fallback for manual sending. The form is shown first and then its
                ' attachment box is pre-filled.
                frmSendMail.Show()
                frmSendMail.BringToFront()
                frmSendMail.txtSMTPAttachment.Text = AttachmentFileName
            End If

        Catch ex As System.Exception
            ' Any exception is shown with its full text. This includes a failed Rows(0) access on
            ' an empty dtAssessee, or Substring on a strAY shorter than four characters.
            MsgBox(ex.ToString())
        End Try
    End Sub

End Class
