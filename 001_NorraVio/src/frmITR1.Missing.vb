' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR1 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR1 is not in this code.")
    End Sub

    Private Sub PopulateWordPartA18()
        Throw New NotImplementedException("PopulateWordPartA18 of frmITR1 is not in this code.")
    End Sub
End Class
