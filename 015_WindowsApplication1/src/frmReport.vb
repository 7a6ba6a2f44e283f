''' <summary>
''' Acts as a report menu that sends the user to other report forms, either by an Alt+letter
''' shortcut or by clicking column 3 of the sprPrintConsole grid. Several reports share one target
''' form. The caller picks which report that form shows by writing a report name into its label
''' before showing it: lblReport on frmReportAssesseeWorkStatus and lblReport1 on
''' frmReportAssesseeInfo. Each navigation hides this form instead of closing it, so its state is
''' kept. On load, the form fills the assessment-year list and copies the year currently chosen on
''' frmAssesseeIndex.
''' </summary>
Public Class frmReport

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        TextBackColor(pnlMain)
        ' Load runs once per form instance. Because navigation only hides this form, showing it
        ' again does not add the strAYList entries a second time.
        cboAY.Items.AddRange(strAYList)
        ' Setting Text rather than picking an item means the copied year still appears even if it
        ' is not one of the list entries.
        cboAY.Text = frmAssesseeIndex.cboAY.Text
    End Sub

    ''' <summary>
    ''' Each Alt branch repeats one grid row in CellClick with the same target and report name. For
    ''' example, Alt+F and row 2 both open "ReturnFileRegister". Grid rows 5, 17, 18 and 19 have no
    ''' shortcut, and Alt+B and Alt+G match rows 14 and 15. A key pressed without Alt, or an
    ''' unlisted letter, falls through every branch and does nothing.
    ''' </summary>
    Private Sub frmReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'contolling alt+c key
        If e.Alt = True AndAlso e.KeyCode = Keys.C Then
            ' BringToFront raises the target in case it is already open behind other windows. Hide
            ' keeps this instance and its selected year for when the menu is shown again.
            frmReportChallanDetails.Show()
            frmReportChallanDetails.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.F Then
            'controling alt+f key
            frmReportAssesseeWorkStatus.lblReport.Text = "ReturnFileRegister"
            ' This string is the only thing that tells apart the reports sharing
            ' frmReportAssesseeWorkStatus. It must be spelled the same as the matching grid case,
            ' here row 2.
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()


        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.A Then
            'controlling alt+a key
            frmReportAssesseeWorkStatus.lblReport.Text = "AuditReportFiledRegister"
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.R Then
            'controlling alt+r key
            frmReportRefundRegister.Show()
            frmReportRefundRegister.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.M Then
            'controlling alt+m key
            frmReportAssesseeInfo.lblReport1.Text = "AssesseeDetailsReport"
            frmReportAssesseeInfo.Show()
            frmReportAssesseeInfo.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.S Then
            'controlliing alt+s key
            frmReportAssesseeWorkStatus.lblReport.Text = "ReturnStatusReport"
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.D Then
            'controlliing alt+d key
            frmReportAssesseeWorkStatus.lblReport.Text = "AuditedReturnReport"
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.P Then
            'controlling alt+p key
            frmReportAssesseeInfo.lblReport1.Text = "Advance Tax Paid"
            frmReportAssesseeInfo.Show()
            frmReportAssesseeInfo.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.T Then
            'controlling alt+t key
            frmReportAssesseeInfo.lblReport1.Text = "TaxDetailsReport"
            frmReportAssesseeInfo.Show()
            frmReportAssesseeInfo.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.X Then
            'controlling alt+x key
            frmReportAssesseeInfo.lblReport1.Text = "TaxDetailsReport-Assessee"
            frmReportAssesseeInfo.Show()
            frmReportAssesseeInfo.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.B Then
            'controlling alt+b key
            frmReportAssesseeInfo.lblReport1.Text = "Bank Detail"
            frmReportAssesseeInfo.Show()
            frmReportAssesseeInfo.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.U Then
            'controlliing alt+u key
            frmReportAssesseeWorkStatus.lblReport.Text = "AuditStatusReport"
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.G Then
            'controlliing alt+g key
            frmDuplicateBank.Show()
            frmDuplicateBank.BringToFront()
            Me.Hide()

        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.E Then
            'controlliing alt+e key
            frmReportAssesseeWorkStatus.lblReport.Text = "MaintainedAcReport"
            frmReportAssesseeWorkStatus.Show()
            frmReportAssesseeWorkStatus.BringToFront()
            Me.Hide()
        End If
    End Sub

    Private Sub sprPrintConsole_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprPrintConsole.CellClick
        ' Only clicks in column 3 navigate. The row number picks the report.
        If e.Column = 3 Then
            ' Row 0 and row 6 have no case, so clicks there do nothing. Any row above 19 is also
            ' ignored.
            Select Case e.Row
                Case 1
                    frmReportChallanDetails.Show()
                    frmReportChallanDetails.BringToFront()
                    Me.Hide()
                Case 2
                    frmReportAssesseeWorkStatus.lblReport.Text = "ReturnFileRegister"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 3
                    frmReportAssesseeWorkStatus.lblReport.Text = "AuditReportFiledRegister"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 4
                    frmReportRefundRegister.Show()
                    frmReportRefundRegister.BringToFront()
                    Me.Hide()
                Case 5
                    ' frmPaidChallanRegister is reachable only from this grid row; no Alt shortcut
                    ' opens it.
                    frmPaidChallanRegister.Show()
                    frmPaidChallanRegister.BringToFront()
                    Me.Hide()

                Case 7
                    frmReportAssesseeInfo.lblReport1.Text = "AssesseeDetailsReport"
                    frmReportAssesseeInfo.Show()
                    frmReportAssesseeInfo.BringToFront()
                    Me.Hide()
                Case 8
                    frmReportAssesseeWorkStatus.lblReport.Text = "ReturnStatusReport"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 9
                    frmReportAssesseeWorkStatus.lblReport.Text = "AuditStatusReport"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()

                Case 10
                    frmReportAssesseeWorkStatus.lblReport.Text = "AuditedReturnReport"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()

                Case 11
                    frmReportAssesseeInfo.lblReport1.Text = "Advance Tax Paid"
                    frmReportAssesseeInfo.Show()
                    frmReportAssesseeInfo.BringToFront()
                    Me.Hide()

                Case 12
                    frmReportAssesseeInfo.lblReport1.Text = "TaxDetailsReport"
                    frmReportAssesseeInfo.Show()
                    frmReportAssesseeInfo.BringToFront()
                    Me.Hide()

                Case 13
                    frmReportAssesseeInfo.lblReport1.Text = "TaxDetailsReport-Assessee"
                    frmReportAssesseeInfo.Show()
                    frmReportAssesseeInfo.BringToFront()
                    Me.Hide()

                Case 14
                    frmReportAssesseeInfo.lblReport1.Text = "Bank Detail"
                    frmReportAssesseeInfo.Show()
                    frmReportAssesseeInfo.BringToFront()
                    Me.Hide()

                Case 15
                    frmDuplicateBank.Show()
                    frmDuplicateBank.BringToFront()
                    Me.Hide()

                Case 16
                    frmReportAssesseeWorkStatus.lblReport.Text = "MaintainedAcReport"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 17
                    ' Rows 17 and 18 reuse frmReportAssesseeWorkStatus with report names that no
                    ' shortcut sets.
                    frmReportAssesseeWorkStatus.lblReport.Text = "AuditReportRequired"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 18
                    frmReportAssesseeWorkStatus.lblReport.Text = "PartnerList"
                    frmReportAssesseeWorkStatus.Show()
                    frmReportAssesseeWorkStatus.BringToFront()
                    Me.Hide()
                Case 19
                    ' Unlike the other rows, row 19 opens no form and leaves this menu visible. It
                    ' builds a fresh clsListItem on every click and calls its list method
                    ' directly.
                    Dim obj As New clsListItem
                    obj.NewTaxRegimeAssesseeList()
            End Select
        End If

    End Sub

    Private Sub sprPrintConsole_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprPrintConsole.TextTipFetch
        ' The row 0 check keeps column 3 of the first row from getting an "open" tip.
        If e.Column = 3 And e.Row <> 0 Then
            ' The tip names the row by the first 28 characters of its column 0 text. A
            ' 40-character label is cut to 28, and a shorter one is used whole, since Left returns
            ' the full string when it is shorter. The tooltip is attached to the whole grid
            ' control, so a cell that matches neither branch keeps whatever text was set last.
            ToolTip1.SetToolTip(sprPrintConsole, "Click here to open " & Microsoft.VisualBasic.Left(sprPrintConsole_Sheet1.Cells(e.Row, 0).Text, 28))
        ElseIf e.Column = 4 And e.Row <> 5 Then
            ToolTip1.SetToolTip(sprPrintConsole, "Preview")
        End If
    End Sub
End Class
