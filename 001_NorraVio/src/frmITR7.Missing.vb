' Routines this form calls that are in no file of this code base nor of another part (its schedules' Word preview,
' its XML writer and validator for this return): they stand here so the form builds and say at run time that they
' are missing. Listed in the README as undone.
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Private Sub CheckXMLFileForValidation(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("CheckXMLFileForValidation of frmITR7 is not in this code.")
    End Sub

    Private Sub ClearForm()
        Throw New NotImplementedException("ClearForm of frmITR7 is not in this code.")
    End Sub

    Private Sub FillFromDataBase()
        Throw New NotImplementedException("FillFromDataBase of frmITR7 is not in this code.")
    End Sub

    Private Sub GenerateXML(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("GenerateXML of frmITR7 is not in this code.")
    End Sub

    Private Function GetProjectCode(ByVal arg1 As Object) As Object
        Throw New NotImplementedException("GetProjectCode of frmITR7 is not in this code.")
    End Function

    Private Sub HPCalculation(Optional ByVal arg1 As Object = Nothing)
        Throw New NotImplementedException("HPCalculation of frmITR7 is not in this code.")
    End Sub

    Private Sub ImportITRScheduleJ(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportITRScheduleJ of frmITR7 is not in this code.")
    End Sub

    Private Sub ImportITRScheduleK(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportITRScheduleK of frmITR7 is not in this code.")
    End Sub

    Private Sub ImportScheduleET(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleET of frmITR7 is not in this code.")
    End Sub

    Private Sub ImportScheduleLA(ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object)
        Throw New NotImplementedException("ImportScheduleLA of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordAI_ER_EC_ET_LA()
        Throw New NotImplementedException("PopulateWordAI_ER_EC_ET_LA of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordAMT()
        Throw New NotImplementedException("PopulateWordAMT of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordAcknowledgement16()
        Throw New NotImplementedException("PopulateWordAcknowledgement16 of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordBP()
        Throw New NotImplementedException("PopulateWordBP of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordBankSchedule()
        Throw New NotImplementedException("PopulateWordBankSchedule of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordCG()
        Throw New NotImplementedException("PopulateWordCG of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordCYLA()
        Throw New NotImplementedException("PopulateWordCYLA of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordFA()
        Throw New NotImplementedException("PopulateWordFA of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordFSI()
        Throw New NotImplementedException("PopulateWordFSI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordI()
        Throw New NotImplementedException("PopulateWordI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordJ()
        Throw New NotImplementedException("PopulateWordJ of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordK()
        Throw New NotImplementedException("PopulateWordK of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordMAT()
        Throw New NotImplementedException("PopulateWordMAT of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordOA()
        Throw New NotImplementedException("PopulateWordOA of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordOS()
        Throw New NotImplementedException("PopulateWordOS of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordPI()
        Throw New NotImplementedException("PopulateWordPI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordPTI()
        Throw New NotImplementedException("PopulateWordPTI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordSI()
        Throw New NotImplementedException("PopulateWordSI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordSchHP()
        Throw New NotImplementedException("PopulateWordSchHP of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordTDS()
        Throw New NotImplementedException("PopulateWordTDS of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordTI()
        Throw New NotImplementedException("PopulateWordTI of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordTR()
        Throw New NotImplementedException("PopulateWordTR of frmITR7 is not in this code.")
    End Sub

    Private Sub PopulateWordVC()
        Throw New NotImplementedException("PopulateWordVC of frmITR7 is not in this code.")
    End Sub

    Private Sub sprAdvanceTax_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprAdvanceTax_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprAmtAccumulatedDetail_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprAmtAccumulatedDetail_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprCurrYearSetoff_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprCurrYearSetoff_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprSchBP_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprSchBP_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprSchKPartB_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprSchKPartB_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprSchKPartC_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprSchKPartC_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprSchKPartD_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprSchKPartD_Change of frmITR7 is not in this code.")
    End Sub

    Private Sub sprSchKPartE_Change(ByVal arg1 As Object, ByVal arg2 As Object)
        Throw New NotImplementedException("sprSchKPartE_Change of frmITR7 is not in this code.")
    End Sub
End Class
