Partial Class frmIncomeHead
    Inherits System.Windows.Forms.Form

    'The heads of income of the selected assessee and year in their plainest working form: the hub
    'reads and writes these check boxes (IncomeHeads table) and shows the form to change them.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents chkSalary As System.Windows.Forms.CheckBox
    Friend WithEvents chkHP As System.Windows.Forms.CheckBox
    Friend WithEvents chkBP As System.Windows.Forms.CheckBox
    Friend WithEvents chkCG As System.Windows.Forms.CheckBox
    Friend WithEvents chkOS As System.Windows.Forms.CheckBox
    Friend WithEvents chkITRU As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chkSalary = New System.Windows.Forms.CheckBox()
        Me.chkHP = New System.Windows.Forms.CheckBox()
        Me.chkBP = New System.Windows.Forms.CheckBox()
        Me.chkCG = New System.Windows.Forms.CheckBox()
        Me.chkOS = New System.Windows.Forms.CheckBox()
        Me.chkITRU = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkSalary.Location = New System.Drawing.Point(10, 10)
        Me.chkSalary.Name = "chkSalary"
        Me.chkSalary.Size = New System.Drawing.Size(270, 24)
        Me.chkSalary.Text = "Salary"
        Me.chkHP.Location = New System.Drawing.Point(300, 10)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(270, 24)
        Me.chkHP.Text = "House Property"
        Me.chkBP.Location = New System.Drawing.Point(10, 38)
        Me.chkBP.Name = "chkBP"
        Me.chkBP.Size = New System.Drawing.Size(270, 24)
        Me.chkBP.Text = "Business / Profession"
        Me.chkCG.Location = New System.Drawing.Point(300, 38)
        Me.chkCG.Name = "chkCG"
        Me.chkCG.Size = New System.Drawing.Size(270, 24)
        Me.chkCG.Text = "Capital Gain"
        Me.chkOS.Location = New System.Drawing.Point(10, 66)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(270, 24)
        Me.chkOS.Text = "Other Sources"
        Me.chkITRU.Location = New System.Drawing.Point(300, 66)
        Me.chkITRU.Name = "chkITRU"
        Me.chkITRU.Size = New System.Drawing.Size(270, 24)
        Me.chkITRU.Text = "Updated return (ITR-U)"
        Me.btnOK.Location = New System.Drawing.Point(10, 94)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(270, 24)
        Me.btnOK.Text = "OK"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkSalary, Me.chkHP, Me.chkBP, Me.chkCG, Me.chkOS, Me.chkITRU, Me.btnOK})
        Me.ClientSize = New System.Drawing.Size(600, 142)
        Me.Name = "frmIncomeHead"
        Me.Text = "Heads of Income"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub
End Class
