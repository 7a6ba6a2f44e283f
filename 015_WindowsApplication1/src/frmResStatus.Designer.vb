Partial Class frmResStatus
    Inherits System.Windows.Forms.Form

    'The residential status finder that the hub opens, in its plainest working form.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtDaysCY As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDaysCY As System.Windows.Forms.Label
    Friend WithEvents txtDays4Y As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDays4Y As System.Windows.Forms.Label
    Friend WithEvents txtDays7Y As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDays7Y As System.Windows.Forms.Label
    Friend WithEvents txtNRYears As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNRYears As System.Windows.Forms.Label
    Friend WithEvents chkCitizen As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncome15L As System.Windows.Forms.CheckBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtResult As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtDaysCY = New System.Windows.Forms.TextBox()
        Me.lbl_txtDaysCY = New System.Windows.Forms.Label()
        Me.txtDays4Y = New System.Windows.Forms.TextBox()
        Me.lbl_txtDays4Y = New System.Windows.Forms.Label()
        Me.txtDays7Y = New System.Windows.Forms.TextBox()
        Me.lbl_txtDays7Y = New System.Windows.Forms.Label()
        Me.txtNRYears = New System.Windows.Forms.TextBox()
        Me.lbl_txtNRYears = New System.Windows.Forms.Label()
        Me.chkCitizen = New System.Windows.Forms.CheckBox()
        Me.chkIncome15L = New System.Windows.Forms.CheckBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.lbl_txtResult = New System.Windows.Forms.Label()
        Me.lbl_txtDaysCY.Location = New System.Drawing.Point(10, 13)
        Me.lbl_txtDaysCY.Name = "lbl_txtDaysCY"
        Me.lbl_txtDaysCY.Size = New System.Drawing.Size(230, 18)
        Me.lbl_txtDaysCY.Text = "Days in India in the previous year"
        Me.txtDaysCY.Location = New System.Drawing.Point(250, 10)
        Me.txtDaysCY.Name = "txtDaysCY"
        Me.txtDaysCY.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtDays4Y.Location = New System.Drawing.Point(10, 41)
        Me.lbl_txtDays4Y.Name = "lbl_txtDays4Y"
        Me.lbl_txtDays4Y.Size = New System.Drawing.Size(230, 18)
        Me.lbl_txtDays4Y.Text = "Days in India in the 4 years before"
        Me.txtDays4Y.Location = New System.Drawing.Point(250, 38)
        Me.txtDays4Y.Name = "txtDays4Y"
        Me.txtDays4Y.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtDays7Y.Location = New System.Drawing.Point(10, 69)
        Me.lbl_txtDays7Y.Name = "lbl_txtDays7Y"
        Me.lbl_txtDays7Y.Size = New System.Drawing.Size(230, 18)
        Me.lbl_txtDays7Y.Text = "Days in India in the 7 years before"
        Me.txtDays7Y.Location = New System.Drawing.Point(250, 66)
        Me.txtDays7Y.Name = "txtDays7Y"
        Me.txtDays7Y.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtNRYears.Location = New System.Drawing.Point(10, 97)
        Me.lbl_txtNRYears.Name = "lbl_txtNRYears"
        Me.lbl_txtNRYears.Size = New System.Drawing.Size(230, 18)
        Me.lbl_txtNRYears.Text = "Years non-resident of the 10 before"
        Me.txtNRYears.Location = New System.Drawing.Point(250, 94)
        Me.txtNRYears.Name = "txtNRYears"
        Me.txtNRYears.Size = New System.Drawing.Size(150, 22)
        Me.chkCitizen.Location = New System.Drawing.Point(10, 122)
        Me.chkCitizen.Name = "chkCitizen"
        Me.chkCitizen.Size = New System.Drawing.Size(270, 24)
        Me.chkCitizen.Text = "Indian citizen / PIO on a visit"
        Me.chkIncome15L.Location = New System.Drawing.Point(10, 150)
        Me.chkIncome15L.Name = "chkIncome15L"
        Me.chkIncome15L.Size = New System.Drawing.Size(270, 24)
        Me.chkIncome15L.Text = "Indian income above Rs. 15 lakh"
        Me.btnCalculate.Location = New System.Drawing.Point(10, 178)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(270, 24)
        Me.btnCalculate.Text = "Find status"
        Me.lbl_txtResult.Location = New System.Drawing.Point(10, 209)
        Me.lbl_txtResult.Name = "lbl_txtResult"
        Me.lbl_txtResult.Size = New System.Drawing.Size(230, 18)
        Me.lbl_txtResult.Text = "Status"
        Me.txtResult.Location = New System.Drawing.Point(250, 206)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(150, 22)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_txtDaysCY, Me.txtDaysCY, Me.lbl_txtDays4Y, Me.txtDays4Y, Me.lbl_txtDays7Y, Me.txtDays7Y, Me.lbl_txtNRYears, Me.txtNRYears, Me.chkCitizen, Me.chkIncome15L, Me.btnCalculate, Me.lbl_txtResult, Me.txtResult})
        Me.ClientSize = New System.Drawing.Size(600, 254)
        Me.Name = "frmResStatus"
        Me.Text = "Residential Status (Section 6)"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub
End Class
