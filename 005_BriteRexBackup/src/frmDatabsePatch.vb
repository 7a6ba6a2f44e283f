''' <summary>
''' Reads the first command-line argument when the form loads, sets public flags for how the backup
''' was started, hides itself and opens frmBackUp modally.
''' </summary>
Public Class frmDatabsePatch
    ''' <summary>
    ''' blnITAutobackUp is set only by the "BackUpFromIT" argument and is never reset here, so
    ''' otherwise it keeps its default of False.
    ''' </summary>
    Public blnRunAutobackUp, blnITAutobackUp As Boolean
    Dim ArgCommandArgument As String
    Private Sub frmDatabsePatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            blnRunAutobackUp = False
            ArgCommandArgument = ""
            ' Only the first argument is read; with no arguments the value matches neither
            ' keyword, so the last branch runs.
            If My.Application.CommandLineArgs.Count > 0 Then
                ArgCommandArgument = My.Application.CommandLineArgs.Item(0)
            End If
            If ArgCommandArgument = "BackUp" Then
                blnRunAutobackUp = True
                ' Hiding before ShowDialog leaves only the backup form visible, and this handler
                ' waits until it closes.
                Me.Hide()
                frmBackUp.ShowDialog()
            ElseIf ArgCommandArgument = "BackUpFromIT" Then
                blnRunAutobackUp = True
                blnITAutobackUp = True
                Me.Hide()
                frmBackUp.ShowDialog()
            Else
                blnRunAutobackUp = True
                Me.Hide()
                frmBackUp.ShowDialog()
            End If
            If blnRunAutobackUp = False Then
                If Dir(Application.StartupPath & "\ApplicationSetting.xml", FileAttribute.Normal) = "" Then
                    End
                End If
                DBPatches.ConnectToDatabase()
            End If
        Catch ex As Exception
            ' Any exception is shown to the user instead of being thrown again.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            If blnRunAutobackUp = False Then
                Me.Close()
            End If
        End Try

    End Sub


End Class
