' Loads a saved return into the form by running the section fill routines in order, calling the
' exempt-income change handler, then copying preparer and intermediary settings from dtOption into
' their text boxes.
Imports DITUtility.CoreFunction
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model

Imports FarPoint.Win.Spread
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    Private Sub FillFromDataBase()
        ' Any runtime error jumps to ErrHand, which logs and reports it, so the steps after the
        ' failing one do not run.
        On Error GoTo ErrHand
        FillGeneralInfo_Sal_HP()

        FillTaxDetails_Exempt()
        FillDeductionDetails()
        FillTDSTCSDetails()
        FillAdvanceSATaxDetails()
        FillDonations()

        ' Passing Nothing for sender and event arguments runs the handler directly, after the
        ' section fills above.
        sprExemptIncome_Change(Nothing, Nothing)

        If dtOption.Rows.Count > 0 Then
            ' Each key is looked up by Select and only the first matching row is used. A missing
            ' key leaves its text box unchanged.
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0)("KeyValue").ToString
            End If
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtNameOfTRP.Text = dtOption.Select("KeyName = 'TRPName'")(0)("KeyValue").ToString
            End If

            If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0)("KeyValue").ToString
                ' The checkbox is only ever set here, never cleared, and only when the stored name
                ' is not blank.
                If txtIntemediaryName.Text.Trim <> "" Then
                    chkERI.Checked = True
                End If
            End If
            If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0)("KeyValue").ToString
            End If
        End If

ExitHandler:
        ' Exit Sub keeps normal flow from falling through into the error handler.
        Exit Sub
ErrHand:
        LogError("frmITR-1 - FillFromDataBase()")
        ReportErrors()
        ' Resume ExitHandler
    End Sub

End Class
