' Prepares the folders the form relies on, refreshes the Chrome driver through an external
' updater, and starts an update utility from a link. CreateFolder makes three folders beside the
' executable and, only when the folder in strSharedFolderPath already exists, four subfolders
' inside it, then loads the sticky note text from Connect.ReadNotePad. AutoUpdateChromeDriver ends
' running UNZipApp and chromedriver processes so their executables are not locked, then launches
' AutoUpdateChromeDriver.exe. All paths start from Application.StartupPath.
Imports System.Web
Imports System.IO
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Public Async Sub CreateFolder()
        ' Any exception stops the remaining steps, so later folders are not created and the note
        ' is not loaded. The exception is logged and reported instead.
        Try
            If System.IO.Directory.Exists(Application.StartupPath & "\TaxCredit") = False Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\TaxCredit")
            End If
            If System.IO.Directory.Exists(Application.StartupPath & "\" & "Report") = False Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & "Report")
            End If
            If System.IO.Directory.Exists(Application.StartupPath & "\" & "ITRWord") = False Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & "ITRWord")
            End If

            ' The shared folder itself is never created here. If it is missing, none of its
            ' subfolders are made and txtStickyNote keeps its current text.
            If System.IO.Directory.Exists(strSharedFolderPath) Then
                If System.IO.Directory.Exists(strSharedFolderPath & "\" & "e-Return Ack") = False Then
                    System.IO.Directory.CreateDirectory(strSharedFolderPath & "\" & "e-Return Ack")
                End If
                If System.IO.Directory.Exists(strSharedFolderPath & "\" & "ITR") = False Then
                    System.IO.Directory.CreateDirectory(strSharedFolderPath & "\" & "ITR")
                End If

                If System.IO.Directory.Exists(strSharedFolderPath & "\" & "TaxProAuditReport") = False Then
                    System.IO.Directory.CreateDirectory(strSharedFolderPath & "\" & "TaxProAuditReport")
                End If

                If System.IO.Directory.Exists(strSharedFolderPath & "\" & "SaveFiles") = False Then
                    System.IO.Directory.CreateDirectory(strSharedFolderPath & "\" & "SaveFiles")
                End If

                txtStickyNote.Text = Connect.ReadNotePad()
            End If

        Catch ex As Exception
            ClsError.LogException("frmAssesseeIndex - CreateFolder()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub

    Async Function AutoUpdateChromeDriver() As Task
        Try
            Await Task.Delay(20)

            ' Close any processes using UNZipApp.exe
            For Each proc In Process.GetProcessesByName("UNZipApp")
                Try
                    ' A process can exit between enumeration and Kill. The resulting exception is
                    ' caught and ignored, and each wait is capped at five seconds.
                    If Not proc.HasExited Then
                        proc.Kill()
                        proc.WaitForExit(5000)
                    End If
                Catch ex As Exception
                    ' ignore; not fatal
                Finally
                    ' Disposing in Finally releases every process handle, whether or not the kill
                    ' succeeded.
                    proc.Dispose()
                End Try
            Next

            ' Close any processes using chromedriver.exe
            For Each proc In Process.GetProcessesByName("chromedriver")
                Try
                    If Not proc.HasExited Then
                        proc.Kill()
                        proc.WaitForExit(5000)
                    End If
                Catch ex As Exception
                    ' ignore
                Finally
                    proc.Dispose()
                End Try
            Next

            ' Give Windows a moment to release locks on exe files
            Await Task.Delay(1000)

            ' Find and run AutoUpdateChromeDriver.exe in the StartupPath
            Dim updaterPath As String = IO.Path.Combine(Application.StartupPath, "AutoUpdateChromeDriver.exe")
            ' If the updater is absent, nothing is launched and no message is shown. Any exception
            ' in this method is swallowed.
            If IO.File.Exists(updaterPath) Then
                Dim updaterProcess As New Process()
                updaterProcess.StartInfo = New ProcessStartInfo()
                updaterProcess.StartInfo.FileName = updaterPath
                updaterProcess.StartInfo.WorkingDirectory = Application.StartupPath
                updaterProcess.StartInfo.Arguments = ""
                ' In .NET, UseShellExecute must be False for CreateNoWindow to take effect.
                updaterProcess.StartInfo.UseShellExecute = False
                updaterProcess.StartInfo.CreateNoWindow = True
                updaterProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                ' Start returns at once; the updater's completion and exit code are not checked.
                updaterProcess.Start()
            End If

        Catch ex As Exception

        End Try
    End Function

    Private Async Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Runs UpdateBriteRex.exe from the start folder without waiting for it. If the file is
        ' missing, an error message is shown instead.
        If File.Exists(Application.StartupPath & "\UpdateBriteRex.exe") = True Then
            Process.Start(Application.StartupPath & "\UpdateBriteRex.exe")
        Else
            ShowErrorMessage("Update Utility Not Found")
        End If
    End Sub

End Class
