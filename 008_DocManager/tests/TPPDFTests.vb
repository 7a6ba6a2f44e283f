' Tests that TPPDF.AddPassword turns a password-protected one-page PDF into an unprotected copy
' and deletes the source file. PdfSharp both writes the protected file and checks the result.
Imports Xunit
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' The intimation PDFs come protected by PAN and date of birth; TPPDF.AddPassword saves an open copy.
''' </summary>
Public Class TPPDFTests
    <Fact>
    Public Sub AddPassword_SavesTheIntimationWithoutItsPasswordAndRemovesTheSource()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "DocManagerTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        Dim strSource As String = Path.Combine(strFolder, "17-Intimation-ABCPE1231D-2023.pdf")
        Dim strOut As String = Path.Combine(strFolder, "17-Intimation-ABCPE1231D-open.pdf")
        Using doc As New PdfDocument()
            doc.AddPage()
            ' The user and owner passwords are set to the same value, so opening the file requires
            ' that value.
            doc.SecuritySettings.UserPassword = "abcpe1231d15081980"
            doc.SecuritySettings.OwnerPassword = "abcpe1231d15081980"
            doc.Save(strSource)
        End Using
        ' This first shows that the source really is protected: opening it in import mode without
        ' a password must throw.
        Assert.ThrowsAny(Of Exception)(Sub() PdfReader.Open(strSource, PdfDocumentOpenMode.Import).Dispose())

        DocManager.TPPDF.AddPassword(strSource, strOut, "abcpe1231d15081980", "")

        ' AddPassword must remove the protected source once the open copy is written. The copy
        ' must then open without a password and still have its single page.
        Assert.False(File.Exists(strSource))
        Using opened As PdfDocument = PdfReader.Open(strOut, PdfDocumentOpenMode.Import)
            Assert.Equal(1, opened.PageCount)
        End Using
        Directory.Delete(strFolder, True)
    End Sub
End Class
