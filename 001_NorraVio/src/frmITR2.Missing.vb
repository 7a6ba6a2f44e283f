' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All three parameters are Optional with Nothing defaults, so a call with zero to three
    ''' arguments of any type binds here. None of them is read, and the Throw comes before any other
    ''' statement, so the form's fields are left exactly as the caller had them.
    ''' </summary>
    Private Sub GenerateCGDeduction(Optional ByVal arg1 As Object = Nothing, Optional ByVal arg2 As Object = Nothing, Optional ByVal arg3 As Object = Nothing)
        Throw New NotImplementedException("GenerateCGDeduction of frmITR2 is not in this code.")
    End Sub

    ''' <summary>
    ''' This routine takes exactly two Object arguments, so every caller must pass both. The values
    ''' are ignored, and each call ends in NotImplementedException.
    ''' </summary>
    Private Sub GenerateScheduleCFL(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("GenerateScheduleCFL of frmITR2 is not in this code.")
    End Sub

    ''' <summary>
    ''' It has the same two-argument shape as GenerateScheduleCFL. Because the exception escapes,
    ''' the statements after the call in the caller do not run unless the caller catches it.
    ''' </summary>
    Private Sub GenerateScheduleOS(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("GenerateScheduleOS of frmITR2 is not in this code.")
    End Sub

    ''' <summary>
    ''' The parameters are typed Object, so any argument compiles here. The exception is raised on
    ''' every call, whatever the values are.
    ''' </summary>
    Private Sub GenerateScheduleVIA(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("GenerateScheduleVIA of frmITR2 is not in this code.")
    End Sub

    ''' <summary>
    ''' It takes four positional Object parameters with no defaults. The message names the routine
    ''' and the form, so a handler catching NotImplementedException can tell from Message which
    ''' routine raised it.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleCGFor23 of frmITR2 is not in this code.")
    End Sub


    ''' <summary>
    ''' Each PopulateWord routine takes no arguments and returns nothing, so it could act only
    ''' through the form's own fields. Here each one throws at once, naming itself in the message.
    ''' </summary>
    Private Sub PopulateWord5A()
        Throw New NotImplementedException("PopulateWord5A of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWord80GA()
        Throw New NotImplementedException("PopulateWord80GA of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWord80GB()
        Throw New NotImplementedException("PopulateWord80GB of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWord80GC()
        Throw New NotImplementedException("PopulateWord80GC of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWord80GD()
        Throw New NotImplementedException("PopulateWord80GD of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordAL()
        Throw New NotImplementedException("PopulateWordAL of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordBankSchedule()
        Throw New NotImplementedException("PopulateWordBankSchedule of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI()
        Throw New NotImplementedException("PopulateWordFSI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordLossese()
        Throw New NotImplementedException("PopulateWordLossese of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordPTI()
        Throw New NotImplementedException("PopulateWordPTI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordSI()
        Throw New NotImplementedException("PopulateWordSI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordSPI()
        Throw New NotImplementedException("PopulateWordSPI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordSalary()
        Throw New NotImplementedException("PopulateWordSalary of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordTI()
        Throw New NotImplementedException("PopulateWordTI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordTR()
        Throw New NotImplementedException("PopulateWordTR of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordTTI()
        Throw New NotImplementedException("PopulateWordTTI of frmITR2 is not in this code.")
    End Sub

    Private Sub PopulateWordVIA()
        Throw New NotImplementedException("PopulateWordVIA of frmITR2 is not in this code.")
    End Sub

    ''' <summary>
    ''' This is the last of the parameterless routines. Its message follows the same "&lt;name&gt;
    ''' of frmITR2" pattern, so searching for the routine name finds both the declaration and the
    ''' message text.
    ''' </summary>
    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR2 is not in this code.")
    End Sub
End Class
