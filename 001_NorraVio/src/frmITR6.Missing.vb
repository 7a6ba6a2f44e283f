' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR6 is not in this code.")
    End Sub

    Private Sub GenerateXML(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("GenerateXML of frmITR6 is not in this code.")
    End Sub

    Private Sub ImportScheduleCGFor6(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleCGFor6 of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWord80GA_GB_GC_GD()
        Throw New NotImplementedException("PopulateWord80GA_GB_GC_GD of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWord80IA_VIA()
        Throw New NotImplementedException("PopulateWord80IA_VIA of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordBP()
        Throw New NotImplementedException("PopulateWordBP of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordBS()
        Throw New NotImplementedException("PopulateWordBS of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordBankSchedule_TDS_TI()
        Throw New NotImplementedException("PopulateWordBankSchedule_TDS_TI of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordDPM_DEP()
        Throw New NotImplementedException("PopulateWordDPM_DEP of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordEI_MAT()
        Throw New NotImplementedException("PopulateWordEI_MAT of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordIndAS()
        Throw New NotImplementedException("PopulateWordIndAS of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordOI()
        Throw New NotImplementedException("PopulateWordOI of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordOS_Lossese()
        Throw New NotImplementedException("PopulateWordOS_Lossese of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordPL()
        Throw New NotImplementedException("PopulateWordPL of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordQDByProduct()
        Throw New NotImplementedException("PopulateWordQDByProduct of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        Throw New NotImplementedException("PopulateWordQDRawMaterial of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordQDTrading()
        Throw New NotImplementedException("PopulateWordQDTrading of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordSI_ICDS()
        Throw New NotImplementedException("PopulateWordSI_ICDS of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD()
        Throw New NotImplementedException("PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD of frmITR6 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR6 is not in this code.")
    End Sub
End Class
