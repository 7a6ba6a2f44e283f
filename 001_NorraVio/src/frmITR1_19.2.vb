' Loads saved data into the form's controls by calling each section's fill routine in turn, then
' copying preparer and intermediary details from the dtOption key/value table.
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    Private Sub FillFromDataBase()
        FillGeneralInfo_Sal_HP_OS_Exempt()
        FillTaxDetails()
        FillDeductionDetails()
        FillTDSTCSDetails()
        FillAdvanceSATaxDetails()
      
        FillDonations()
      
        ' Comes after the fill calls, so the handler works on values already loaded; its sender
        ' and event arguments are Nothing.
        sprExemptIncome_Change(Nothing, Nothing) 'To load exempt income in Sch OS


        If dtOption.Rows.Count > 0 Then
            ' Each key is looked up separately; a missing key leaves its textbox unchanged, and
            ' duplicate keys use the first matching row.
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtNameOfTRP.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString
                ' Only ever sets chkERI; a blank or whitespace-only name leaves its current state
                ' as is.
                If txtIntemediaryName.Text.Trim <> "" Then
                    chkERI.Checked = True
                End If
            End If
            If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString
            End If
        End If

    End Sub


End Class
