''' <summary>
''' Prepares and fetches the ChromeDriver executable for the startup folder. The constructor renames
''' any current chromedriver.exe to chromedriverOld.exe, replacing an older backup, and deletes a
''' leftover zip. This lets ChromeDownload save a fresh archive and extract it there without
''' clashing with existing files. Unzipchromedriver returns True whether or not the zip was found,
''' so a failed download or extraction shows up as an exception rather than False.
''' </summary>
Public Class clsDownload
    Public Sub New()
        If IO.File.Exists(Application.StartupPath & "\chromedriver.exe") Then
            If IO.File.Exists(Application.StartupPath & "\chromedriverOld.exe") Then
                IO.File.Delete(Application.StartupPath & "\chromedriverOld.exe")
            End If
            My.Computer.FileSystem.RenameFile(Application.StartupPath & "\chromedriver.exe", "chromedriverOld.exe")
        End If
        If IO.File.Exists(Application.StartupPath & "\chromedriver.zip") Then
            IO.File.Delete(Application.StartupPath & "\chromedriver.zip")
        End If
    End Sub
    Public Function ChromeDownload() As Boolean
        Dim webClient As New System.Net.WebClient
        webClient.DownloadFile("https://products.vendor.example/Temp/chromedriver.zip", Application.StartupPath & "\chromedriver.zip")
        Dim result As Boolean = Unzipchromedriver()
        Return result

    End Function
    Private Function Unzipchromedriver() As Boolean
        If IO.File.Exists(Application.StartupPath & "\chromedriver.zip") Then
            System.IO.Compression.ZipFile.ExtractToDirectory(Application.StartupPath & "\chromedriver.zip", Application.StartupPath)
        End If
        Unzipchromedriver = True
    End Function
End Class
