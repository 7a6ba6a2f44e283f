Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ' The controls that 015's code declares and uses (AIS import buttons, the multiple-exemption
    ' check boxes, the previous-year picture, the exemption-calculation link, two round-off menu
    ' items) and that 016's designer does not make: made here and placed plainly on pnlmain and in
    ' the grid's context menu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.btnImpAISExcel = New System.Windows.Forms.Button()
        Me.btnImpAISJson = New System.Windows.Forms.Button()
        Me.chkLTCG10 = New System.Windows.Forms.CheckBox()
        Me.chkLTCG20 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblexempcalc = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.mnuRoundOffsalesValueShare = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoundOffFairMarketValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImpAISExcel.Location = New System.Drawing.Point(600, 2)
        Me.btnImpAISExcel.Name = "btnImpAISExcel"
        Me.btnImpAISExcel.Size = New System.Drawing.Size(120, 24)
        Me.btnImpAISExcel.Text = "Import AIS (Excel)"
        Me.btnImpAISJson.Location = New System.Drawing.Point(726, 2)
        Me.btnImpAISJson.Name = "btnImpAISJson"
        Me.btnImpAISJson.Size = New System.Drawing.Size(120, 24)
        Me.btnImpAISJson.Text = "Import AIS (JSON)"
        Me.PictureBox1.Location = New System.Drawing.Point(852, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.chkLTCG10.AutoSize = True
        Me.chkLTCG10.Location = New System.Drawing.Point(882, 4)
        Me.chkLTCG10.Name = "chkLTCG10"
        Me.chkLTCG10.Text = "LTCG 10% multiple exemption"
        Me.chkLTCG20.AutoSize = True
        Me.chkLTCG20.Location = New System.Drawing.Point(1082, 4)
        Me.chkLTCG20.Name = "chkLTCG20"
        Me.chkLTCG20.Text = "LTCG 20% multiple exemption"
        Me.lblexempcalc.AutoSize = True
        Me.lblexempcalc.Location = New System.Drawing.Point(1282, 6)
        Me.lblexempcalc.Name = "lblexempcalc"
        Me.lblexempcalc.Text = "Exemption calculation"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(600, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Visible = False
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(700, 30)
        Me.Label97.Name = "Label97"
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(800, 30)
        Me.Label98.Name = "Label98"
        Me.pnlmain.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnImpAISExcel, Me.btnImpAISJson, Me.PictureBox1, Me.chkLTCG10, Me.chkLTCG20, Me.lblexempcalc, Me.Label21, Me.Label97, Me.Label98})
        Me.mnuRoundOffsalesValueShare.Name = "mnuRoundOffsalesValueShare"
        Me.mnuRoundOffsalesValueShare.Text = "Round off sales value per share"
        Me.RoundOffFairMarketValueToolStripMenuItem.Name = "RoundOffFairMarketValueToolStripMenuItem"
        Me.RoundOffFairMarketValueToolStripMenuItem.Text = "Round off fair market value"
        Me.cmsAddDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRoundOffsalesValueShare, Me.RoundOffFairMarketValueToolStripMenuItem})
    End Sub
End Class
