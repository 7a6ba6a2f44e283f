' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes one required Object, so every caller must pass something; the body throws
    ''' NotImplementedException before reading it, and the message names this routine.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' No parameters and no return value; it throws at once, so a caller gets nothing filled and
    ''' goes on only if it catches the exception.
    ''' </summary>
    Private Sub FillScheduleSPI_IP()
        Throw New NotImplementedException("FillScheduleSPI_IP of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' arg1 is Optional with a default of Nothing, so calls may leave it out; with or without it
    ''' the result is the same NotImplementedException.
    ''' </summary>
    Private Sub GenerateXML(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("GenerateXML of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' All four parameters are required and typed Object, so a call compiles whatever it passes,
    ''' then fails here at run time.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleCGFor23 of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' The PopulateWord routines from here on share one shape: no parameters, no result, and an
    ''' immediate throw whose message carries the routine's own name, which shows which one was
    ''' reached.
    ''' </summary>
    Private Sub PopulateWord5A()
        Throw New NotImplementedException("PopulateWord5A of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWord80()
        Throw New NotImplementedException("PopulateWord80 of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWord80GA()
        Throw New NotImplementedException("PopulateWord80GA of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWord80GB()
        Throw New NotImplementedException("PopulateWord80GB of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWord80GC()
        Throw New NotImplementedException("PopulateWord80GC of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWord80GD()
        Throw New NotImplementedException("PopulateWord80GD of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' Nothing runs before the throw, so ITRDoc, the controls and every flag of the form are left
    ''' as they were when this is called.
    ''' </summary>
    Private Sub PopulateWordAMT()
        Throw New NotImplementedException("PopulateWordAMT of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordBS()
        Throw New NotImplementedException("PopulateWordBS of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordBankSchedule()
        Throw New NotImplementedException("PopulateWordBankSchedule of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' The message spells the name just as it is declared, so searching the code for the message
    ''' text leads back to this routine.
    ''' </summary>
    Private Sub PopulateWordDepriciation()
        Throw New NotImplementedException("PopulateWordDepriciation of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordEI()
        Throw New NotImplementedException("PopulateWordEI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI()
        Throw New NotImplementedException("PopulateWordFSI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordICDS()
        Throw New NotImplementedException("PopulateWordICDS of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' A single Catch of NotImplementedException covers this and every other routine in the file,
    ''' as they all throw that type.
    ''' </summary>
    Private Sub PopulateWordIF()
        Throw New NotImplementedException("PopulateWordIF of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordLossese()
        Throw New NotImplementedException("PopulateWordLossese of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordOI()
        Throw New NotImplementedException("PopulateWordOI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' Private, so only code inside frmITR3's partial files can call it; the exception then travels
    ''' up that caller's stack.
    ''' </summary>
    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordPL()
        Throw New NotImplementedException("PopulateWordPL of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordPTI()
        Throw New NotImplementedException("PopulateWordPTI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordQDByProduct()
        Throw New NotImplementedException("PopulateWordQDByProduct of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        Throw New NotImplementedException("PopulateWordQDRawMaterial of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordQDTrading()
        Throw New NotImplementedException("PopulateWordQDTrading of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordSI()
        Throw New NotImplementedException("PopulateWordSI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordSPI()
        Throw New NotImplementedException("PopulateWordSPI of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' No grid or text box is read or written here; content the user entered stays as it was after
    ''' the throw.
    ''' </summary>
    Private Sub PopulateWordSalary()
        Throw New NotImplementedException("PopulateWordSalary of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordSchBP()
        Throw New NotImplementedException("PopulateWordSchBP of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordTI()
        Throw New NotImplementedException("PopulateWordTI of frmITR3 is not in this code.")
    End Sub

    Private Sub PopulateWordTR()
        Throw New NotImplementedException("PopulateWordTR of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' A caller that runs several PopulateWord routines in a row stops at the first one it reaches,
    ''' since each throws.
    ''' </summary>
    Private Sub PopulateWordTTI()
        Throw New NotImplementedException("PopulateWordTTI of frmITR3 is not in this code.")
    End Sub

    ''' <summary>
    ''' Last routine of the file; like every one before it, its only statement is the throw, so none
    ''' of them returns normally.
    ''' </summary>
    Private Sub PopulateWordVIA()
        Throw New NotImplementedException("PopulateWordVIA of frmITR3 is not in this code.")
    End Sub
End Class
