' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Always throws NotImplementedException, so arg1 is never read and no validation result
    ''' reaches the caller, which stops here unless it catches the exception.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Throws before touching any form state, so controls or fields the caller set earlier stay as
    ''' they were when the exception leaves.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Throw New NotImplementedException("FillOtherSchedule of frmITR3_19 is not in this code.")
    End Sub

    Private Sub FillSchedule_SI_SPI_IP()
        Throw New NotImplementedException("FillSchedule_SI_SPI_IP of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' arg1 is typed Object and ignored; the throw comes first, so no XML output is written, not
    ''' even in part.
    ''' </summary>
    Private Sub GenerateXML(ByVal arg1 As Object)
        Throw New NotImplementedException("GenerateXML of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' All four Object arguments are accepted unchecked and discarded, so a call passing Nothing
    ''' for any of them still gets the same NotImplementedException, not a NullReferenceException.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleCGFor23 of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Each PopulateWord routine from here down takes no arguments and throws at once, so when a
    ''' caller runs several in a row without catching, it stops at the first one and never reaches
    ''' the rest.
    ''' </summary>
    Private Sub PopulateWord80G()
        Throw New NotImplementedException("PopulateWord80G of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordBS()
        Throw New NotImplementedException("PopulateWordBS of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordDepriciation()
        Throw New NotImplementedException("PopulateWordDepriciation of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI_TR_ICD()
        Throw New NotImplementedException("PopulateWordFSI_TR_ICD of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOI()
        Throw New NotImplementedException("PopulateWordOI of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPL()
        Throw New NotImplementedException("PopulateWordPL of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDByProduct()
        Throw New NotImplementedException("PopulateWordQDByProduct of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        Throw New NotImplementedException("PopulateWordQDRawMaterial of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDTrading()
        Throw New NotImplementedException("PopulateWordQDTrading of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Each message carries the routine's own name and the form's name, so a logged exception shows
    ''' which of these calls was reached.
    ''' </summary>
    Private Sub PopulateWordSalary()
        Throw New NotImplementedException("PopulateWordSalary of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchBP()
        Throw New NotImplementedException("PopulateWordSchBP of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTI_TTI_Bank_Var()
        Throw New NotImplementedException("PopulateWordTI_TTI_Bank_Var of frmITR3_19 is not in this code.")
    End Sub

    Private Sub PopulateWordVIA_80_AMT()
        Throw New NotImplementedException("PopulateWordVIA_80_AMT of frmITR3_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Last of the routines, and it behaves the same way: nothing is read or changed before the
    ''' throw, and it never returns normally to its caller.
    ''' </summary>
    Private Sub PopulateWord_SPI_SI_EI_5A_Losses()
        Throw New NotImplementedException("PopulateWord_SPI_SI_EI_5A_Losses of frmITR3_19 is not in this code.")
    End Sub
End Class
