' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWord5A()
        Throw New NotImplementedException("PopulateWord5A of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWord80G_AMT_PTI()
        Throw New NotImplementedException("PopulateWord80G_AMT_PTI of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI_TR()
        Throw New NotImplementedException("PopulateWordFSI_TR of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordLossese()
        Throw New NotImplementedException("PopulateWordLossese of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSPI_SI()
        Throw New NotImplementedException("PopulateWordSPI_SI of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSalary()
        Throw New NotImplementedException("PopulateWordSalary of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTI_TTI_Bank()
        Throw New NotImplementedException("PopulateWordTI_TTI_Bank of frmITR2_19 is not in this code.")
    End Sub

    Private Sub PopulateWordVIA_EI()
        Throw New NotImplementedException("PopulateWordVIA_EI of frmITR2_19 is not in this code.")
    End Sub
End Class
