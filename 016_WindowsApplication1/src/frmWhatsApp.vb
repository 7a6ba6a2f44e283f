' Builds a WhatsApp sending control and hosts it in this WinForms form. Message templates come
' from Master rows whose Description is 'eMailSubject'. The recipients, the optional base URL, the
' message text and an optional attachment come from shared state.
Imports WAProAPI.WhatsAppSetting
Public Class frmWhatsApp
    ''' <summary>
    ''' Path of the file to attach. Set it before the form loads. An empty string means no
    ''' attachment.
    ''' </summary>
    Public strAttach As String
    Private Sub frmWhatsApp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = "TaxPro IT - WAPRO - A.Y. " & strAY & " - " & strAssesseeName
            Dim ctlWaPro As New WAProAPI.Controls.SendWAProMessage
            StrSql = "select col1,col2 from Master where Description='eMailSubject'"
            Dim dt As DataTable
            dt = Connect.GetTable(StrSql)
            ctlWaPro.MessageTemplates = New System.Collections.ObjectModel.ObservableCollection(Of WAProAPI.WhatsAppSetting.WATemplateItem)

            ' For each row, col1 becomes the template name and col2 its text.
            For i As Int16 = 0 To dt.Rows.Count - 1
                Dim add As New WAProAPI.WhatsAppSetting.WATemplateItem()
                add.Name = dt.Rows(i)("col1").ToString
                add.MessageText = dt.Rows(i)("col2").ToString
                ctlWaPro.MessageTemplates.Add(add)
            Next
            dt.Dispose()
            ' With no preset numbers, the mobile number from the assessee index form is used.
            If strSMSMobileNumbers = "" Then
                ctlWaPro.MobileNos = Trim(frmAssesseeIndex.txtMobileNo.Text)
            Else
                ctlWaPro.MobileNos = Trim(strSMSMobileNumbers)
            End If
            If dtOption.Rows.Count > 0 Then
                ' The base URL is changed only when a 'WAProBaseURL' option exists and its value
                ' is not blank. Otherwise the control keeps its own setting.
                If dtOption.Select("KeyName = 'WAProBaseURL'").Length > 0 Then
                    If Trim(dtOption.Select("KeyName = 'WAProBaseURL'")(0)("KeyValue").ToString) <> "" Then
                        ctlWaPro.WhatsAppBaseURL = dtOption.Select("KeyName = 'WAProBaseURL'")(0)("KeyValue").ToString
                    End If
                End If
            End If
            ctlWaPro.SelectedMessageTemplate = New WATemplateItem()
            ctlWaPro.SelectedMessageTemplate.MessageText = strWhatsAppMsg
            If strAttach <> "" Then
                ctlWaPro.AttachmentFileName = IO.Path.GetFileName(strAttach)
                ' The whole file is read into memory and passed to the control as a Base64 string.
                ctlWaPro.Attachment = Convert.ToBase64String(System.IO.File.ReadAllBytes(strAttach))
            End If


            ElementHost1.Child = ctlWaPro


        Catch ex As Exception
            ' On any failure the message and stack trace are shown, and the form stays open
            ' without the control.
            ShowErrorMessage(ex.Message & " " & ex.StackTrace)
        End Try

    End Sub
End Class
