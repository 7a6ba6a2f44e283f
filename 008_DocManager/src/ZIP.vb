' ZIP.UnZip as clsDcoManager calls it: extracts a mailed archive into a folder and hands back the
' name of the file taken out of it (System.IO.Compression).
Imports System.IO.Compression

Public Class ZIP
    Public Shared Sub UnZip(ByVal strZipFile As String, ByVal strTargetFolder As String, ByRef strFileName As String)
        strFileName = ""
        Using archive As ZipArchive = ZipFile.OpenRead(strZipFile)
            For Each entry As ZipArchiveEntry In archive.Entries
                If entry.Name = "" Then Continue For
                entry.ExtractToFile(strTargetFolder & entry.Name, True)
                If strFileName = "" Then strFileName = entry.Name
            Next
        End Using
    End Sub
End Class
