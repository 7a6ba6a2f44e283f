Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics
Imports Syncfusion.Pdf.Parsing
Imports Syncfusion.Pdf.Security
Imports System.IO


Public Class TPPDF
    Public Shared Function AddPassword(ByVal strSourceFile As String, ByVal strOutFile As String, ByVal strOldPassword As String, ByVal strNewPassword As String)
        ' Any error is skipped and the next statement still runs.
        On Error Resume Next

        'Step 1 
        'Load the PDF document 
        Dim loadedDocument As New PdfLoadedDocument(strSourceFile, strOldPassword)
        'the owner password removes completely the PDF security 
        loadedDocument.Security.Permissions = PdfPermissionsFlags.Default
        ' Empty user and owner passwords save the file with no password at all.
        loadedDocument.Security.UserPassword = String.Empty
        loadedDocument.Security.OwnerPassword = String.Empty
        'Step 3
        'Save the document
        loadedDocument.Save(strOutFile)
        ' The output must use a different path, or this deletes the saved copy.
        File.Delete(strSourceFile)
        'Closes the document
        loadedDocument.Close(True)

    End Function


End Class
