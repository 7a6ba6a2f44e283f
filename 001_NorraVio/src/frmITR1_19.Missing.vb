' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    Private Sub PopulateWordAcknowledgement()
        Throw New NotImplementedException("PopulateWordAcknowledgement of frmITR1_19 is not in this code.")
    End Sub
End Class
