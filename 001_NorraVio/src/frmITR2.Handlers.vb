' Handlers of frmITR2 that its code calls and its events need but that it holds nowhere, written from their callers
' and taken from frmITR2_19 (the same return a year later).
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        PopulateWordAcknowledgement16()
    End Sub

    ''' <summary>
    ''' A cell of the other-allowance sheet changed (or the sheet was filled in bulk, with Nothing for
    ''' both arguments): the total of the allowances follows, as on an edit in the grid.
    ''' </summary>
    Private Sub sprOtherAllowanceDetails_Sheet1_Changed(sender As Object, e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprOtherAllowanceDetails_Sheet1.CellChanged
        sprOtherAllowanceDetails_Change(Nothing, Nothing)
    End Sub
    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb without the 80TTB boxes, which this year's form does not have.
    Private Sub txt80CAmt_TextChanged(sender As Object, e As EventArgs) Handles txt80EAmt.TextChanged, txt80GAmt.TextChanged, txt80TTAAmt.TextChanged, txt80QQBAmt.TextChanged, txt80RRBAmt.TextChanged, txt80UAmt.TextChanged, txt80EEAmt.TextChanged, txt80DDBAmt.TextChanged, txt80DDAmt.TextChanged, txt80DHealthInsuranceAmt.TextChanged, txt80DMedicalExpenditureAmt.TextChanged, txt80DPreventiveHealthCheckupAmt.TextChanged, txt80CCD1BAmt.TextChanged, txt80CCD1EmployeeAmt.TextChanged, txt80CCD2EmployerAmt.TextChanged, txt80GGCAmt.TextChanged, txt80GGAmt.TextChanged, txt80GGAAmt.TextChanged, txt80CCGAmt.TextChanged, txt80CAmt.TextChanged, txt80CCCAmt.TextChanged
        ' The three 80D parts are separate claimed amounts here, while the allowable side uses a
        ' single txt80DAllowable box.
        txtTotalDeduction.Text = Val(txt80CAmt.Text) + Val(txt80CCCAmt.Text) + Val(txt80CCD1EmployeeAmt.Text) + Val(txt80CCD1BAmt.Text) + Val(txt80CCD2EmployerAmt.Text) + Val(txt80CCGAmt.Text) + Val(txt80DHealthInsuranceAmt.Text) + Val(txt80DMedicalExpenditureAmt.Text) + Val(txt80DPreventiveHealthCheckupAmt.Text) + Val(txt80DDAmt.Text) + Val(txt80DDBAmt.Text) + Val(txt80EAmt.Text) + Val(txt80EEAmt.Text) + Val(txt80GAmt.Text) + Val(txt80GGAmt.Text) + Val(txt80GGAAmt.Text) + Val(txt80GGCAmt.Text) + Val(txt80QQBAmt.Text) + Val(txt80RRBAmt.Text) + Val(txt80TTAAmt.Text) + Val(txt80UAmt.Text)
    End Sub

    ''' <summary>
    ''' This sums only the allowable boxes and is independent of the claimed total above.
    ''' </summary>
    Private Sub txt80CAllowable_TextChanged(sender As Object, e As EventArgs) Handles txt80CAllowable.TextChanged, txt80CCCAllowable.TextChanged, txt80CCD1EmployeeAllowable.TextChanged, txt80CCD1BAllowable.TextChanged, txt80CCD2EmployerAllowable.TextChanged, txt80CCGAllowable.TextChanged, txt80DAllowable.TextChanged, txt80DDAllowable.TextChanged, txt80DDBAllowable.TextChanged, txt80EAllowable.TextChanged, txt80EEAllowable.TextChanged, txt80GAllowable.TextChanged, txt80GGAllowable.TextChanged, txt80GGAAllowable.TextChanged, txt80GGCAllowable.TextChanged, txt80QQBAllowable.TextChanged, txt80RRBAllowable.TextChanged, txt80UAllowable.TextChanged, txt80TTAAllowable.TextChanged
        txtTotalDeductionAllowable.Text = Val(txt80CAllowable.Text) + Val(txt80CCCAllowable.Text) + Val(txt80CCD1EmployeeAllowable.Text) + Val(txt80CCD1BAllowable.Text) + Val(txt80CCD2EmployerAllowable.Text) + Val(txt80CCGAllowable.Text) + Val(txt80DAllowable.Text) + Val(txt80DDAllowable.Text) + Val(txt80DDBAllowable.Text) + Val(txt80EAllowable.Text) + Val(txt80EEAllowable.Text) + Val(txt80GAllowable.Text) + Val(txt80GGAllowable.Text) + Val(txt80GGAAllowable.Text) + Val(txt80GGCAllowable.Text) + Val(txt80QQBAllowable.Text) + Val(txt80RRBAllowable.Text) + Val(txt80TTAAllowable.Text) + Val(txt80UAllowable.Text)
    End Sub
End Class
