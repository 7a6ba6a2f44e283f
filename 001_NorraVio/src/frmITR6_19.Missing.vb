' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub CheckXMLFileForValidation(ByVal arg1 As Object)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR6_19 is not in this code.")
    End Sub

    Private Sub Fill_IAS_BS()
        Throw New NotImplementedException("Fill_IAS_BS of frmITR6_19 is not in this code.")
    End Sub

    Private Sub GenerateXML(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("GenerateXML of frmITR6_19 is not in this code.")
    End Sub

    Private Sub ITRDetailsLoad()
        Throw New NotImplementedException("ITRDetailsLoad of frmITR6_19 is not in this code.")
    End Sub

    Private Sub ImportScheduleBP(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleBP of frmITR6_19 is not in this code.")
    End Sub

    Private Sub ImportScheduleCG(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleCG of frmITR6_19 is not in this code.")
    End Sub

    Private Sub ImportScheduleDEP_DCG(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object)
        Throw New NotImplementedException("ImportScheduleDEP_DCG of frmITR6_19 is not in this code.")
    End Sub

    Private Sub ImportScheduleDPM(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleDPM of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateIAS_BS_PL()
        Throw New NotImplementedException("PopulateIAS_BS_PL of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWord80GA_GB_GC_GD()
        Throw New NotImplementedException("PopulateWord80GA_GB_GC_GD of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWord80IA_VIA()
        Throw New NotImplementedException("PopulateWord80IA_VIA of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordBP()
        Throw New NotImplementedException("PopulateWordBP of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordBS()
        Throw New NotImplementedException("PopulateWordBS of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordBankSchedule_TDS_TI()
        Throw New NotImplementedException("PopulateWordBankSchedule_TDS_TI of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordDPM_DEP()
        Throw New NotImplementedException("PopulateWordDPM_DEP of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOI()
        Throw New NotImplementedException("PopulateWordOI of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordOS_Lossese()
        Throw New NotImplementedException("PopulateWordOS_Lossese of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordPL()
        Throw New NotImplementedException("PopulateWordPL of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDByProduct()
        Throw New NotImplementedException("PopulateWordQDByProduct of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        Throw New NotImplementedException("PopulateWordQDRawMaterial of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordQDTrading()
        Throw New NotImplementedException("PopulateWordQDTrading of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSI_ICDS_EI_GST_FD()
        Throw New NotImplementedException("PopulateWordSI_ICDS_EI_GST_FD of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD()
        Throw New NotImplementedException("PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR6_19 is not in this code.")
    End Sub

    Private Sub PopulateWord_MAT()
        Throw New NotImplementedException("PopulateWord_MAT of frmITR6_19 is not in this code.")
    End Sub

    Private Sub Populate_OL()
        Throw New NotImplementedException("Populate_OL of frmITR6_19 is not in this code.")
    End Sub

    Private Sub populateword_AL1_Al2()
        Throw New NotImplementedException("populateword_AL1_Al2 of frmITR6_19 is not in this code.")
    End Sub

    Private Sub populateword_SH1_SH2()
        Throw New NotImplementedException("populateword_SH1_SH2 of frmITR6_19 is not in this code.")
    End Sub
End Class
