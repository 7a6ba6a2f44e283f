' Loads saved return data into the form by running each section's fill routine in turn and then
' refreshing exempt income. It then copies preparer and intermediary settings from a
' KeyName/KeyValue option table into their text boxes.
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub FillFromDataBase()
        FillGeneralInfo_Sal_HP_OS_Exempt()
        FillTaxDetails()
        FillDeductionDetails()
        FillTDSTCSDetails()
        FillAdvanceSATaxDetails()
        FillDonations()
        ' Called with no sender or event arguments, so the handler must not depend on them.
        sprExemptIncome_Change(Nothing, Nothing)
        If (TPITRMod1.dtOption.Rows.Count > 0) Then
            ' A key that is absent leaves its text box untouched. If duplicates exist, only the
            ' first matching row is used.
            If (TPITRMod1.dtOption.Select("KeyName = 'TRPID'").Length > 0) Then
                txtTRPIDNo.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPID'")(0)("KeyValue").ToString
            End If
            If (TPITRMod1.dtOption.Select("KeyName = 'TRPName'").Length > 0) Then
                txtNameOfTRP.Text = TPITRMod1.dtOption.Select("KeyName = 'TRPName'")(0)("KeyValue").ToString
            End If
            If (TPITRMod1.dtOption.Select("KeyName = 'ERIName'").Length > 0) Then
                txtIntemediaryName.Text = TPITRMod1.dtOption.Select("KeyName = 'ERIName'")(0)("KeyValue").ToString
                ' A blank name leaves the checkbox as it was, since this only ever sets it.
                If txtIntemediaryName.Text.Trim <> "" Then
                    chkERI.Checked = True
                End If
            End If
            If (TPITRMod1.dtOption.Select("KeyName = 'ERICity'").Length > 0) Then
                txtIntermediaryCity.Text = TPITRMod1.dtOption.Select("KeyName = 'ERICity'")(0)("KeyValue").ToString
            End If
        End If
    End Sub
End Class
