' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameter is typed Object, so whatever value the form passes binds here; the
    ''' NotImplementedException is raised before the argument is read and goes up to the caller,
    ''' whose own Try/Catch, if any, decides whether the form keeps running.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR5_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Private and parameterless, so only this form's own code calls it; when the exception is
    ''' raised, the calling routine stops at the call.
    ''' </summary>
    Private Sub FillSchedule80Details()
        Throw New NotImplementedException("FillSchedule80Details of frmITR5_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Because the parameter is Optional with a default of Nothing, this one Sub answers both a
    ''' call with no argument and a call with one, and either call reaches the caller with the same
    ''' exception.
    ''' </summary>
    Private Sub GenerateXML(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("GenerateXML of frmITR5_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Each PopulateWord routine here is Private and takes no arguments. When one raises its
    ''' exception, the statements after that call in the same caller do not run unless that caller
    ''' catches it.
    ''' </summary>
    Private Sub PopulateWord80G()
        Throw New NotImplementedException("PopulateWord80G of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWord80IA()
        Throw New NotImplementedException("PopulateWord80IA of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordBS()
        Throw New NotImplementedException("PopulateWordBS of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordDepriciation()
        Throw New NotImplementedException("PopulateWordDepriciation of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI_TR_ICD()
        Throw New NotImplementedException("PopulateWordFSI_TR_ICD of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOI()
        Throw New NotImplementedException("PopulateWordOI of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPL()
        Throw New NotImplementedException("PopulateWordPL of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDByProduct()
        Throw New NotImplementedException("PopulateWordQDByProduct of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        Throw New NotImplementedException("PopulateWordQDRawMaterial of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDTrading()
        Throw New NotImplementedException("PopulateWordQDTrading of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchBP()
        Throw New NotImplementedException("PopulateWordSchBP of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordTI_TTI_Bank_Var()
        Throw New NotImplementedException("PopulateWordTI_TTI_Bank_Var of frmITR5_19 is not in this code.")
    End Sub

    Private Sub PopulateWordVIA_80_AMT()
        Throw New NotImplementedException("PopulateWordVIA_80_AMT of frmITR5_19 is not in this code.")
    End Sub

    ''' <summary>
    ''' Each exception message names its own routine, so a log or dialog that shows ex.Message
    ''' identifies which of these routines was reached.
    ''' </summary>
    Private Sub PopulateWord_CYLA_SI_Losses()
        Throw New NotImplementedException("PopulateWord_CYLA_SI_Losses of frmITR5_19 is not in this code.")
    End Sub
End Class
