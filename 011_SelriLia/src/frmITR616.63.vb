' Starts the financial program beside this executable with year, assessee number and a
' license-based flag.
Partial Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub picFin_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any LicenseType other than "P", including empty, sends D.
        If LicenseType = "P" Then
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")
        End If
    End Sub
End Class
