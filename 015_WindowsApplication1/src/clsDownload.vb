' Fetches a fresh chromedriver.exe into the application folder. The constructor moves the current
' driver to chromedriverOld.exe, dropping any older backup, and deletes a leftover zip, so
' ChromeDownload can download the archive and extract it without a name clash.
Imports System.Net
Imports System.IO
Imports System.IO.Compression
Public Class clsDownload
    Public Sub New()

        If File.Exists(Application.StartupPath + "\chromedriver.exe") Then
            If File.Exists(Application.StartupPath + "\chromedriverOld.exe") Then
                File.Delete(Application.StartupPath + "\chromedriverOld.exe")
            End If
            My.Computer.FileSystem.RenameFile(Application.StartupPath + "\chromedriver.exe", "chromedriverOld.exe")

        End If


        If File.Exists(Application.StartupPath + "\chromedriver.zip") Then
            File.Delete(Application.StartupPath + "\chromedriver.zip")
        End If
    End Sub

    Public Function ChromeDownload() As Boolean
        Dim fileClient As New WebClient
        fileClient.DownloadFile("https://downloads.example/Temp/chromedriver.zip", Application.StartupPath + "\chromedriver.zip")
        Dim str As Boolean
        str = Unzipchromedriver()
        Return str
    End Function
    Private Function Unzipchromedriver() As Boolean
        ' ExtractToDirectory throws if a file being extracted already exists, which the
        ' constructor's rename avoids for chromedriver.exe; True is returned whether or not the
        ' zip was present.
        If File.Exists(Application.StartupPath + "\chromedriver.zip") Then ZipFile.ExtractToDirectory(Application.StartupPath + "\chromedriver.zip", Application.StartupPath)
        Dim abc As Boolean = True
        Return abc
    End Function
End Class
