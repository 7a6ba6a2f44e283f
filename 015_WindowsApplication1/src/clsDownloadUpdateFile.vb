' Prepares and applies a program update in the application folder. The constructor renames the two
' program executables and the API DLL to their Old names, removing earlier backups, and deletes a
' leftover update zip. fileDownload then downloads the update archive and UnzipFileUpdate extracts
' it over the folder.
Imports System.Net
Imports System.IO
Imports System.IO.Compression
Public Class clsDownloadUpdateFile
    Public Sub New()

        ' The three renames all sit inside this check on the first executable, so the ITeR
        ' executable and DLL must exist whenever it does, since RenameFile throws on a missing
        ' source.
        If File.Exists(Application.StartupPath + "\TaxPro IT 2025.exe") Then
            If File.Exists(Application.StartupPath + "\TaxPro IT 2025Old.exe") Then
                File.Delete(Application.StartupPath + "\TaxPro IT 2025Old.exe")
            End If
            My.Computer.FileSystem.RenameFile(Application.StartupPath + "\TaxPro IT 2025.exe", "TaxPro IT 2025Old.exe")
            If File.Exists(Application.StartupPath + "\TaxPro ITeR 2025Old.exe") Then
                File.Delete(Application.StartupPath + "\TaxPro ITeR 2025Old.exe")
            End If
            My.Computer.FileSystem.RenameFile(Application.StartupPath + "\TaxPro ITeR 2025.exe", "TaxPro ITeR 2025Old.exe")
            If File.Exists(Application.StartupPath + "\BriteRex.API21Old.dll") Then
                File.Delete(Application.StartupPath + "\BriteRex.API21Old.dll")
            End If
            My.Computer.FileSystem.RenameFile(Application.StartupPath + "\BriteRex.API21.dll", "BriteRex.API21Old.dll")
        End If
        If File.Exists(Application.StartupPath + "\TaxProUpdateFiles.zip") Then
            File.Delete(Application.StartupPath + "\TaxProUpdateFiles.zip")
        End If
    End Sub

    Public Function fileDownload() As Boolean
        Dim fileClient As New WebClient
        fileClient.DownloadFile("https://downloads.example/Temp/TaxProUpdateFiles.zip", Application.StartupPath + "\TaxProUpdateFiles.zip")
        Dim str As Boolean
        str = UnzipFileUpdate()
        Return str
    End Function
    Public Function UnzipFileUpdate() As Boolean
        ' Extraction throws on any archive file whose name still exists in the folder; True is
        ' returned whether or not the zip was found.
        If File.Exists(Application.StartupPath + "\TaxProUpdateFiles.zip") Then ZipFile.ExtractToDirectory(Application.StartupPath + "\TaxProUpdateFiles.zip", Application.StartupPath)
        Dim abc As Boolean = True
        Return abc
    End Function
End Class
