''' <summary>
''' Holder of the grid that frmTDSDetails prints: it puts a copy of its sheet in FpSpread1 and
''' prints it with the sheet's PrintInfo.
''' </summary>
Public Class frmSISpreadPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView

    Public Sub New()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "frmSISpreadPrint"
        Me.Text = "Print"
    End Sub
End Class

''' <summary>
''' Prints the report that the calling screen loaded into ReportToPreview (strFormToPrint names
''' it), in the number of copies chosen.
''' </summary>
Public Class frmPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents ctlNoofCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    Public Sub New()
        Me.lblCopies = New System.Windows.Forms.Label()
        Me.ctlNoofCopies = New System.Windows.Forms.NumericUpDown()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblCopies.Location = New System.Drawing.Point(10, 14)
        Me.lblCopies.Size = New System.Drawing.Size(110, 18)
        Me.lblCopies.Text = "No. of copies"
        Me.ctlNoofCopies.Location = New System.Drawing.Point(125, 10)
        Me.ctlNoofCopies.Minimum = 1
        Me.ctlNoofCopies.Value = 1
        Me.cmdPrint.Location = New System.Drawing.Point(10, 44)
        Me.cmdPrint.Size = New System.Drawing.Size(90, 28)
        Me.cmdPrint.Text = "Print"
        Me.cmdCancel.Location = New System.Drawing.Point(110, 44)
        Me.cmdCancel.Size = New System.Drawing.Size(90, 28)
        Me.cmdCancel.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(260, 84)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCopies, Me.ctlNoofCopies, Me.cmdPrint, Me.cmdCancel})
        Me.Name = "frmPrint"
        Me.Text = "Print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If ReportToPreview IsNot Nothing Then ReportToPreview.PrintToPrinter(CInt(ctlNoofCopies.Value), False, 0, 0)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Tax audit figures of the year (Form 3CD main row) beside the return, for the tally that
''' frmBussAddLess asks for.
''' </summary>
Public Class frmTaxAuditCompare
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Tax Audit Report (Form 3CD) - A.Y. " & strAY & " - " & strAssesseeName
        SelectSql = "Select * From Form3CDMain where AssesseeNo=@p0 And AY=@p1"
        SelectValues = New Object() {intAssesseeNo, strAY}
    End Sub
End Class

''' <summary>
''' Add/Less details of one section of the business computation (frmBussAddLess opens it with
''' Section set and itself disabled). Closing it gives the business screen back.
''' </summary>
Public Class frmBussAddLessDetails
    Inherits frmDataGridBase

    Public Section As String = ""

    Protected Overrides Sub PrepareQuery()
        SelectSql = "Select AddLessDesc, AddLessAmt, AddLessType From BussAddLess where AssesseeNo=@p0 And AY=@p1 And BussSrNo=@p2"
        SelectValues = New Object() {intAssesseeNo, strAY, intBussSrNo}
    End Sub

    Private Sub frmBussAddLessDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmBussAddLess.Enabled = True
    End Sub
End Class
